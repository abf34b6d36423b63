' Example of LoginControl: one Username and Password (admin / 1234), the password alone, or the
' pairs of PasswordsArray (anna / a1, bill / b2); three tries, then OnFailed.
Module Program

    Sub Main()
        Dim frm As New Form With {.Text = "LoginControl", .ClientSize = New Size(460, 200)}
        ' admin / 1234 is the single pair used in Simple mode. The two PasswordsArray entries are
        ' the pairs for Array mode.
        Dim login As New LoginControl.LoginControl With {.Location = New Point(10, 10), .Username = "admin", .Password = "1234"}
        login.PasswordsArray = {New LoginControl.LoginControl.PasswordsArrayItemStruct With {.Username = "anna", .Password = "a1"},
                                New LoginControl.LoginControl.PasswordsArrayItemStruct With {.Username = "bill", .Password = "b2"}}
        Dim log As New ListBox With {.Location = New Point(260, 10), .Size = New Size(190, 180)}
        Dim mode As New ComboBox With {.Location = New Point(10, 120), .Width = 230, .DropDownStyle = ComboBoxStyle.DropDownList}
        mode.Items.AddRange({"Simple: admin / 1234", "Password only: 1234", "Array: anna / a1, bill / b2"})
        ' SelectedIndex is set before the handler is attached, so choosing entry 0 here does not
        ' touch the control; it keeps the settings given above until the user picks an entry.
        mode.SelectedIndex = 0
        AddHandler mode.SelectedIndexChanged, Sub()
                                                  ' Entries 0 and 1 both use Simple mode and differ
                                                  ' only in whether the username box is shown. Only
                                                  ' entry 2 switches to Array.
                                                  login.VisibleUsername = mode.SelectedIndex <> 1
                                                  login.PasswordMode = If(mode.SelectedIndex = 2, LoginControl.LoginControl.PasswordModeEnum.Array, LoginControl.LoginControl.PasswordModeEnum.Simple)
                                              End Sub
        ' Each outcome only adds a line to the log, so the list records every success, failure and
        ' cancel in order.
        AddHandler login.OnSucceed, Sub() log.Items.Add("OnSucceed")
        AddHandler login.OnFailed, Sub() log.Items.Add("OnFailed: no tries left")
        AddHandler login.OnCancelPressed, Sub() log.Items.Add("OnCancelPressed")
        frm.Controls.AddRange({login, mode, log})
        Application.Run(frm)
    End Sub

End Module
