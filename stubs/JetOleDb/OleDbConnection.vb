' Stand-in for the Jet OLE DB provider: System.Data.OleDb.OleDbConnection over a SQLite file,
' through Mono.Data.Sqlite. Compiled into clsDataManager, where it wins over System.Data's class.
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend Inner As New SqliteConnection
        Private _ConnectionString As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>
        ''' Takes a Jet string; its Data Source is the SQLite file. Provider and the Jet password are
        ''' accepted and ignored, as SQLite has neither.
        ''' </summary>
        Public Property ConnectionString() As String
            Get
                Return _ConnectionString
            End Get
            Set(ByVal Value As String)
                _ConnectionString = Value
                Dim file As String = ""
                For Each part As String In Value.Split(";"c)
                    Dim pair() As String = part.Split(New Char() {"="c}, 2)
                    If pair.Length = 2 AndAlso pair(0).Trim.ToLowerInvariant = "data source" Then file = pair(1).Trim
                Next
                ' SQLite gets the raw string, so "exe\..\Data" must be resolved here first.
                If file.Length > 0 Then file = Path.GetFullPath(file)
                Inner.ConnectionString = "Data Source=" & file & ";FailIfMissing=True"
            End Set
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub

    End Class

End Namespace
