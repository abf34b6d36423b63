<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnterBase
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEnterBase))
        Me.LoginControl1 = New LoginControl.LoginControl
        Me.SuspendLayout()
        '
        'LoginControl1
        '
        Me.LoginControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LoginControl1.BackColor = System.Drawing.Color.Cyan
        Me.LoginControl1.BackColorButtonCancel = System.Drawing.Color.Red
        Me.LoginControl1.BackColorButtonOK = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LoginControl1.BackColorLabelPassword = System.Drawing.Color.Transparent
        Me.LoginControl1.BackColorLabelUsername = System.Drawing.SystemColors.Control
        Me.LoginControl1.ButtonCancelText = "Ακύρωση"
        Me.LoginControl1.ButtonOKText = "Είσοδος"
        Me.LoginControl1.ButtonsWidth = 75.0!
        Me.LoginControl1.ErrorText = "Τα στοιχεία εισόδου δεν είναι έγκυρα. Προσπαθήστε πάλι"
        Me.LoginControl1.ErrorTitle = "Είσοδος"
        Me.LoginControl1.FontButtons = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LoginControl1.FontLabels = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LoginControl1.FontTextboxes = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LoginControl1.ForeColorButtonCancel = System.Drawing.Color.White
        Me.LoginControl1.ForeColorButtonOK = System.Drawing.Color.White
        Me.LoginControl1.ForeColorLabelPassword = System.Drawing.SystemColors.ControlText
        Me.LoginControl1.ForeColorLabelUsername = System.Drawing.SystemColors.ControlText
        Me.LoginControl1.ForeColorTextPassword = System.Drawing.SystemColors.ControlText
        Me.LoginControl1.ForeColorTextUsername = System.Drawing.SystemColors.ControlText
        Me.LoginControl1.LabelPassword = "Password :"
        Me.LoginControl1.LabelPasswordWidth = 96.0!
        Me.LoginControl1.LabelUsername = "Όνομα χρήστη :"
        Me.LoginControl1.LabelUsernameWidth = 96.0!
        Me.LoginControl1.Location = New System.Drawing.Point(3, 2)
        Me.LoginControl1.Name = "LoginControl1"
        Me.LoginControl1.Password = "CHANGE_ME"
        Me.LoginControl1.PasswordMode = LoginControl.LoginControl.PasswordModeEnum.SingleUserOrPassword
        Me.LoginControl1.PasswordsArray = Nothing
        Me.LoginControl1.Size = New System.Drawing.Size(236, 82)
        Me.LoginControl1.TabIndex = 0
        Me.LoginControl1.Tries = 3
        Me.LoginControl1.Username = ""
        Me.LoginControl1.VisibleUsername = False
        '
        'frmEnterBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(242, 88)
        Me.Controls.Add(Me.LoginControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEnterBase"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Είσοδος στη Βάση Ερωτήσεων"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LoginControl1 As LoginControl.LoginControl

End Class
