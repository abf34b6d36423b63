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
        Return Output("sqlite3", """" & FilePath & """ """ & sql & """").Trim()
    End Function

    ''' <summary>
    ''' Whether this process holds the file open, from its descriptors in /proc.
    ''' </summary>
    Public Function IsOpenHere() As Boolean
        Return Output("ls", "-l /proc/" & Process.GetCurrentProcess().Id & "/fd").Contains(FilePath)
    End Function

    Private Shared Function Output(ByVal program As String, ByVal arguments As String) As String
        Dim p As Process = Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim result As String = p.StandardOutput.ReadToEnd()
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
''' get Answer (their captions are kept in Captions); other modal forms go to the handler. The
''' timer does not tick while a handler runs, so a handler hands work that opens a dialog to the
''' form's own loop (BeginInvoke).
''' </summary>
Public Class DialogWatcher
    Implements IDisposable

    Public ReadOnly Captions As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    Private ReadOnly _Handler As Func(Of Form, Boolean)
    Private ReadOnly _Done As New List(Of Form)
    Private ReadOnly _Seen As New List(Of Form)
    Private WithEvents _Timer As New Timer With {.Interval = 100}

    Public Sub New(Optional ByVal handler As Func(Of Form, Boolean) = Nothing)
        _Handler = handler
        _Timer.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _Timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If _Done.Contains(f) OrElse Not f.Modal Then Continue For
            ' A form is answered on a tick after the one that first saw it shown, once its Load is over.
            If Not _Seen.Contains(f) Or Not f.Visible Then
                If f.Visible Then _Seen.Add(f)
                Continue For
            End If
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

Public Module UiHelpers
    ''' <summary>
    ''' Raises a control's protected mouse event as a click on it would.
    ''' </summary>
    Public Sub RaiseMouse(ByVal ctrl As Control, ByVal eventName As String)
        Dim method = GetType(Control).GetMethod("On" & eventName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If method.GetParameters()(0).ParameterType Is GetType(MouseEventArgs) Then
            method.Invoke(ctrl, {New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)})
        Else
            method.Invoke(ctrl, {EventArgs.Empty})
        End If
    End Sub

    ''' <summary>
    ''' Lets the message loop run for a while, so timers tick and paints happen.
    ''' </summary>
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub
End Module
