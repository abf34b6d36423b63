' Stand-in for the Jet OLE DB provider: System.Data.OleDb.OleDbDataReader over SQLite's reader.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Not IDisposable here, unlike the OLE DB reader; end it with Close.
    ''' </summary>
    Public Class OleDbDataReader

        Private Inner As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            Inner = reader
        End Sub

        Public Function Read() As Boolean
            Return Inner.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Inner(name)
            End Get
        End Property

        Public Sub Close()
            Inner.Close()
        End Sub

    End Class

End Namespace
