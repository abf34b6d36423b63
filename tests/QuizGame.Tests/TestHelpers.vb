Imports System.IO

''' <summary>
''' A database made from QuizBase.sql in a temporary folder, and its Jet connection string.
''' </summary>
Public Class TestDatabase
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "QuizGameTests_" & Guid.NewGuid().ToString("N"))
    Public ReadOnly FilePath As String
    Public ReadOnly ConnectionString As String

    Public Sub New()
        Directory.CreateDirectory(Folder)
        FilePath = Path.Combine(Folder, "QuizBase.mdb")
        Dim sql As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "QuizBase.sql")
        Dim p As Process = Process.Start(New ProcessStartInfo("sqlite3", """" & FilePath & """ "".read '" & sql & "'""") With {.UseShellExecute = False})
        p.WaitForExit()
        ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & FilePath & ";Jet OLEDB:Database Password=test"
    End Sub

    ''' <summary>
    ''' Reads one value straight from the file, past every layer of the program.
    ''' </summary>
    Public Function Scalar(ByVal sql As String) As String
        Dim p As Process = Process.Start(New ProcessStartInfo("sqlite3", """" & FilePath & """ """ & sql & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim result As String = p.StandardOutput.ReadToEnd().Trim()
        p.WaitForExit()
        Return result
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Directory.Delete(Folder, True)
        Catch
        End Try
    End Sub
End Class

''' <summary>
''' Answers the modal dialogs that open while a test runs, so no test waits on one. Message boxes
''' get Answer (their captions are kept in Captions); other modal forms go to the handler.
''' </summary>
Public Class DialogWatcher
    Implements IDisposable

    Public ReadOnly Captions As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    Private ReadOnly _Handler As Func(Of Form, Boolean)
    Private ReadOnly _Done As New List(Of Form)
    Private WithEvents _Timer As New Timer With {.Interval = 100}

    Public Sub New(Optional ByVal handler As Func(Of Form, Boolean) = Nothing)
        _Handler = handler
        _Timer.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _Timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If _Done.Contains(f) OrElse Not f.Modal Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                _Done.Add(f)
                Captions.Add(f.Text)
                f.DialogResult = Answer
            ElseIf _Handler IsNot Nothing AndAlso _Handler(f) Then
                _Done.Add(f)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _Timer.Dispose()
    End Sub
End Class
