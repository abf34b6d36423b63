''' <summary>
''' Drives LoginControl through its nested text boxes and OK button, found by name, and records the
''' order in which its succeed, failed and cancel events fire. Each test starts from a shown form
''' whose control expects user "admin" with password "pw". Enter types one pair and clicks OK. The
''' tests cover simple mode, where both fields must match; the single-password mode with the
''' username hidden; and array mode, where pairs come from PasswordsArray and Tries caps the
''' attempts. A DialogWatcher counts the message captions that wrong entries bring up.
''' </summary>
Public Class LoginControlTests
    Implements IDisposable

    Private ReadOnly Host As New Form
    Private ReadOnly Login As New LoginControl.LoginControl
    Private ReadOnly Events As New List(Of String)

    Public Sub New()
        Host.Controls.Add(Login)
        Login.Username = "admin"
        Login.Password = "pw"
        AddHandler Login.OnSucceed, Sub() Events.Add("succeed")
        AddHandler Login.OnFailed, Sub() Events.Add("failed")
        AddHandler Login.OnCancelPressed, Sub() Events.Add("cancel")
        Host.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Host.Dispose()
    End Sub

    Private Sub Enter(ByVal user As String, ByVal password As String)
        ' Find with True also searches nested controls, and (0) takes the first match, which
        ' throws if the name is absent.
        Login.Controls.Find("txtUsername", True)(0).Text = user
        Login.Controls.Find("txtPassword", True)(0).Text = password
        CType(Login.Controls.Find("btnOK", True)(0), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub UsernameAndPasswordAreCheckedInSimpleMode()
        Using watcher As New DialogWatcher()
            Enter("admin", "wrong")
            Enter("other", "pw")
            Enter("admin", "pw")
            ' Both wrong pairs bring up an "Είσοδος" message, the right pair brings up none, and
            ' the wrong pairs raise no failed event.
            Assert.Equal({"Είσοδος", "Είσοδος"}, watcher.Captions)
        End Using
        Assert.Equal({"succeed"}, Events)
    End Sub

    <Fact>
    Public Sub WithTheUsernameHiddenOnlyThePasswordCounts()
        Login.VisibleUsername = False
        Login.PasswordMode = LoginControl.LoginControl.PasswordModeEnum.SingleUserOrPassword
        ' "anyone" would fail in simple mode, but here only the password is compared.
        Enter("anyone", "pw")
        Assert.Equal({"succeed"}, Events)
    End Sub

    <Fact>
    Public Sub ArrayModeChecksThePairsAndCountsItsTries()
        Login.PasswordMode = LoginControl.LoginControl.PasswordModeEnum.Array
        Login.PasswordsArray = {New LoginControl.LoginControl.PasswordsArrayItemStruct With {.Username = "anna", .Password = "a1"},
                                New LoginControl.LoginControl.PasswordsArrayItemStruct With {.Username = "bill", .Password = "b2"}}
        Login.Tries = 2
        Using watcher As New DialogWatcher()
            ' anna with bill's password fails, so a password must match its own username, not just
            ' any listed one.
            Enter("anna", "b2")
            Enter("admin", "pw")
            ' With Tries = 2, the two wrong pairs give one message and one failed event between
            ' them.
            Assert.Single(watcher.Captions)
        End Using
        Assert.Equal({"failed"}, Events)
        ' Once the tries are spent, a right pair fails too.
        Enter("bill", "b2")
        Assert.Equal({"failed", "failed"}, Events)
    End Sub
End Class
