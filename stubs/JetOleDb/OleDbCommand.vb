' Stand-in for the Jet OLE DB provider: System.Data.OleDb.OleDbCommand, run by SQLite.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Implements IDisposable

        Friend Inner As New SqliteCommand
        Private _Connection As OleDbConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Me.CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Property Connection() As OleDbConnection
            Get
                Return _Connection
            End Get
            Set(ByVal Value As OleDbConnection)
                _Connection = Value
                Inner.Connection = If(Value Is Nothing, Nothing, Value.Inner)
            End Set
        End Property

        Public Property CommandText() As String
            Get
                Return Inner.CommandText
            End Get
            Set(ByVal Value As String)
                Inner.CommandText = Value
            End Set
        End Property

        Public Property CommandType() As CommandType
            Get
                Return Inner.CommandType
            End Get
            Set(ByVal Value As CommandType)
                ' Mono.Data.Sqlite's command takes only CommandType.Text and throws
                ' NotSupportedException for any other type, while the OLE DB command also accepts
                ' StoredProcedure and TableDirect.
                Inner.CommandType = Value
            End Set
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return Inner.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return Inner.ExecuteScalar()
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Inner.ExecuteReader())
        End Function

        Public Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Return New OleDbDataReader(Inner.ExecuteReader(behavior))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub

    End Class

End Namespace
