<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LightPanel1 = New LightPanel.LightPanel()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.LblVersion = New System.Windows.Forms.Label()
        Me.LblCopyright = New System.Windows.Forms.Label()
        Me.LblDescription = New System.Windows.Forms.Label()
        Me.LbtnOK = New LightButton.LightButton()
        Me.LightPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LightPanel1
        '
        Me.LightPanel1.BackColor = System.Drawing.Color.Gold
        Me.LightPanel1.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.LightPanel1.Controls.Add(Me.LblTitle)
        Me.LightPanel1.Controls.Add(Me.LblVersion)
        Me.LightPanel1.Controls.Add(Me.LblCopyright)
        Me.LightPanel1.Controls.Add(Me.LblDescription)
        Me.LightPanel1.Controls.Add(Me.LbtnOK)
        Me.LightPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LightPanel1.Name = "LightPanel1"
        '
        'LblTitle
        '
        Me.LblTitle.BackColor = System.Drawing.Color.Transparent
        Me.LblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.Blue
        Me.LblTitle.Location = New System.Drawing.Point(12, 9)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(320, 24)
        '
        'LblVersion
        '
        Me.LblVersion.BackColor = System.Drawing.Color.Transparent
        Me.LblVersion.Location = New System.Drawing.Point(12, 38)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(320, 18)
        '
        'LblCopyright
        '
        Me.LblCopyright.BackColor = System.Drawing.Color.Transparent
        Me.LblCopyright.Location = New System.Drawing.Point(12, 58)
        Me.LblCopyright.Name = "LblCopyright"
        Me.LblCopyright.Size = New System.Drawing.Size(320, 18)
        '
        'LblDescription
        '
        Me.LblDescription.BackColor = System.Drawing.Color.Transparent
        Me.LblDescription.Location = New System.Drawing.Point(12, 82)
        Me.LblDescription.Name = "LblDescription"
        Me.LblDescription.Size = New System.Drawing.Size(320, 48)
        '
        'LbtnOK
        '
        Me.LbtnOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LbtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.LbtnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.LbtnOK.ForeColor = System.Drawing.Color.White
        Me.LbtnOK.Location = New System.Drawing.Point(236, 136)
        Me.LbtnOK.Name = "LbtnOK"
        Me.LbtnOK.Size = New System.Drawing.Size(96, 24)
        Me.LbtnOK.TabIndex = 0
        Me.LbtnOK.Text = "OK"
        Me.LbtnOK.UseVisualStyleBackColor = False
        '
        'frmAbout
        '
        Me.AcceptButton = Me.LbtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.LbtnOK
        Me.ClientSize = New System.Drawing.Size(344, 170)
        Me.Controls.Add(Me.LightPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.LightPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LightPanel1 As LightPanel.LightPanel
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents LblVersion As System.Windows.Forms.Label
    Friend WithEvents LblCopyright As System.Windows.Forms.Label
    Friend WithEvents LblDescription As System.Windows.Forms.Label
    Friend WithEvents LbtnOK As LightButton.LightButton
End Class
