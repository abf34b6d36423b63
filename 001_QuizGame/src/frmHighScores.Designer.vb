<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHighScores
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label1 = New System.Windows.Forms.Label
        Me.grdScores = New System.Windows.Forms.DataGridView
        Me.LbtnClose = New LightButton.LightButton
        CType(Me.grdScores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(259, 45)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "HIGH SCORES"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'grdScores
        '
        Me.grdScores.AllowUserToAddRows = False
        Me.grdScores.AllowUserToDeleteRows = False
        Me.grdScores.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdScores.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdScores.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdScores.Location = New System.Drawing.Point(-1, 48)
        Me.grdScores.Name = "grdScores"
        Me.grdScores.ReadOnly = True
        Me.grdScores.RowHeadersVisible = False
        Me.grdScores.Size = New System.Drawing.Size(260, 249)
        Me.grdScores.TabIndex = 1
        '
        'LbtnClose
        '
        Me.LbtnClose.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbtnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LbtnClose.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.LbtnClose.BackColorDown = System.Drawing.Color.Blue
        Me.LbtnClose.BackColorDown2 = System.Drawing.Color.Aqua
        Me.LbtnClose.BackColorOver = System.Drawing.Color.Gold
        Me.LbtnClose.BackColorOver2 = System.Drawing.Color.Orange
        Me.LbtnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.LbtnClose.Enlarge = False
        Me.LbtnClose.EnlargePercent = "4"
        Me.LbtnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.LbtnClose.ForeColorDown = System.Drawing.Color.LightBlue
        Me.LbtnClose.ForeColorOver = System.Drawing.Color.Red
        Me.LbtnClose.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.LbtnClose.GradientUse = True
        Me.LbtnClose.Location = New System.Drawing.Point(-1, 298)
        Me.LbtnClose.Name = "LbtnClose"
        Me.LbtnClose.Size = New System.Drawing.Size(260, 24)
        Me.LbtnClose.TabIndex = 2
        Me.LbtnClose.Text = "Κλείσιμο"
        Me.LbtnClose.UseVisualStyleBackColor = False
        '
        'frmHighScores
        '
        Me.AcceptButton = Me.LbtnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.LbtnClose
        Me.ClientSize = New System.Drawing.Size(258, 319)
        Me.Controls.Add(Me.LbtnClose)
        Me.Controls.Add(Me.grdScores)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHighScores"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.grdScores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdScores As System.Windows.Forms.DataGridView
    Friend WithEvents LbtnClose As LightButton.LightButton
End Class
