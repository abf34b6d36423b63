<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewPlayer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewPlayer))
        Me.LightPanel1 = New LightPanel.LightPanel()
        Me.LbtnCancel = New LightButton.LightButton()
        Me.LbtnOK = New LightButton.LightButton()
        Me.txtPlayerName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LightPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LightPanel1
        '
        Me.LightPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LightPanel1.BackColor = System.Drawing.Color.Gold
        Me.LightPanel1.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.LightPanel1.BackgroundImage = Nothing
        Me.LightPanel1.Controls.Add(Me.LbtnCancel)
        Me.LightPanel1.Controls.Add(Me.LbtnOK)
        Me.LightPanel1.Controls.Add(Me.txtPlayerName)
        Me.LightPanel1.Controls.Add(Me.Label1)
        Me.LightPanel1.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.LightPanel1.GradientUse = True
        Me.LightPanel1.Location = New System.Drawing.Point(0, 0)
        Me.LightPanel1.Name = "LightPanel1"
        Me.LightPanel1.Size = New System.Drawing.Size(321, 121)
        Me.LightPanel1.TabIndex = 1
        '
        'LbtnCancel
        '
        Me.LbtnCancel.BackColor = System.Drawing.Color.Red
        Me.LbtnCancel.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.LbtnCancel.BackColorDown = System.Drawing.Color.Blue
        Me.LbtnCancel.BackColorDown2 = System.Drawing.Color.Aqua
        Me.LbtnCancel.BackColorOver = System.Drawing.Color.Gold
        Me.LbtnCancel.BackColorOver2 = System.Drawing.Color.Orange
        Me.LbtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.LbtnCancel.Enlarge = False
        Me.LbtnCancel.EnlargePercent = "4"
        Me.LbtnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.LbtnCancel.ForeColor = System.Drawing.Color.White
        Me.LbtnCancel.ForeColorDown = System.Drawing.Color.LightBlue
        Me.LbtnCancel.ForeColorOver = System.Drawing.Color.Red
        Me.LbtnCancel.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.LbtnCancel.GradientUse = True
        Me.LbtnCancel.Location = New System.Drawing.Point(218, 78)
        Me.LbtnCancel.Name = "LbtnCancel"
        Me.LbtnCancel.Size = New System.Drawing.Size(96, 24)
        Me.LbtnCancel.TabIndex = 4
        Me.LbtnCancel.Text = "Ακύρωση"
        Me.LbtnCancel.UseVisualStyleBackColor = False
        '
        'LbtnOK
        '
        Me.LbtnOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LbtnOK.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.LbtnOK.BackColorDown = System.Drawing.Color.Blue
        Me.LbtnOK.BackColorDown2 = System.Drawing.Color.Aqua
        Me.LbtnOK.BackColorOver = System.Drawing.Color.Gold
        Me.LbtnOK.BackColorOver2 = System.Drawing.Color.Orange
        Me.LbtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.LbtnOK.Enlarge = False
        Me.LbtnOK.EnlargePercent = "4"
        Me.LbtnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.LbtnOK.ForeColor = System.Drawing.Color.White
        Me.LbtnOK.ForeColorDown = System.Drawing.Color.LightBlue
        Me.LbtnOK.ForeColorOver = System.Drawing.Color.Red
        Me.LbtnOK.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.LbtnOK.GradientUse = True
        Me.LbtnOK.Location = New System.Drawing.Point(218, 48)
        Me.LbtnOK.Name = "LbtnOK"
        Me.LbtnOK.Size = New System.Drawing.Size(96, 24)
        Me.LbtnOK.TabIndex = 3
        Me.LbtnOK.Text = "OK"
        Me.LbtnOK.UseVisualStyleBackColor = False
        '
        'txtPlayerName
        '
        Me.txtPlayerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtPlayerName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPlayerName.Location = New System.Drawing.Point(3, 63)
        Me.txtPlayerName.MaxLength = 20
        Me.txtPlayerName.Name = "txtPlayerName"
        Me.txtPlayerName.Size = New System.Drawing.Size(209, 20)
        Me.txtPlayerName.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Yellow
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(311, 35)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Δώστε το όνομά σας. Αν είστε μέσα στους 10 πρώτους θα καταχωρηθεί στα High Scores" & _
            "."
        '
        'frmNewPlayer
        '
        Me.AcceptButton = Me.LbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.LbtnCancel
        Me.ClientSize = New System.Drawing.Size(319, 118)
        Me.Controls.Add(Me.LightPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewPlayer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Νέος παίκτης"
        Me.LightPanel1.ResumeLayout(False)
        Me.LightPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LightPanel1 As LightPanel.LightPanel
    Friend WithEvents txtPlayerName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LbtnOK As LightButton.LightButton
    Friend WithEvents LbtnCancel As LightButton.LightButton
End Class
