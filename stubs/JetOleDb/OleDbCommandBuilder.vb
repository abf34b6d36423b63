' Stand-in for the Jet OLE DB provider: System.Data.OleDb.OleDbCommandBuilder. SQLite's builder
' makes the adapter's insert, update and delete commands from its select.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommandBuilder
        Implements IDisposable

        Private Inner As SqliteCommandBuilder

        Public Sub New()
            Inner = New SqliteCommandBuilder
        End Sub

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            Inner = New SqliteCommandBuilder(adapter.Inner)
        End Sub

        Public Sub RefreshSchema()
            Inner.RefreshSchema()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub

    End Class

End Namespace
