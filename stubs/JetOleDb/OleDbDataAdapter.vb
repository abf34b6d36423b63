' Stand-in for the Jet OLE DB provider: System.Data.OleDb.OleDbDataAdapter, filled and updated by
' SQLite's adapter.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Only a parameterless New exists here; the OLE DB class can also take select text and a
    ''' connection.
    ''' </summary>
    Public Class OleDbDataAdapter
        Implements IDisposable

        Friend Inner As New SqliteDataAdapter
        Private _SelectCommand As OleDbCommand

        Public Property SelectCommand() As OleDbCommand
            Get
                Return _SelectCommand
            End Get
            Set(ByVal Value As OleDbCommand)
                _SelectCommand = Value
                Inner.SelectCommand = If(Value Is Nothing, Nothing, Value.Inner)
            End Set
        End Property

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Inner.Fill(dataSet, srcTable)
        End Function

        Public Function Update(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Inner.Update(dataSet, srcTable)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub

    End Class

End Namespace
