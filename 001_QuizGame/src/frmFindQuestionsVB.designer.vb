Partial Class frmFindQuestions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents LightPanel1 As LightPanel.LightPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboCategories As System.Windows.Forms.ComboBox
    Friend WithEvents cboLevels As System.Windows.Forms.ComboBox
    Friend WithEvents txtQuestionPart As System.Windows.Forms.TextBox
    Friend WithEvents LbtnCancel As LightButton.LightButton
    Friend WithEvents LbtnFind As LightButton.LightButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFindQuestions))
        Me.LightPanel1 = New LightPanel.LightPanel
        Me.txtQuestionPart = New System.Windows.Forms.TextBox
        Me.cboLevels = New System.Windows.Forms.ComboBox
        Me.cboCategories = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LbtnCancel = New LightButton.LightButton
        Me.LbtnFind = New LightButton.LightButton
        Me.LightPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LightPanel1
        '
        Me.LightPanel1.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.LightPanel1.BackgroundImage = Nothing
        Me.LightPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LightPanel1.Controls.Add(Me.txtQuestionPart)
        Me.LightPanel1.Controls.Add(Me.cboLevels)
        Me.LightPanel1.Controls.Add(Me.cboCategories)
        Me.LightPanel1.Controls.Add(Me.Label3)
        Me.LightPanel1.Controls.Add(Me.Label2)
        Me.LightPanel1.Controls.Add(Me.Label1)
        Me.LightPanel1.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.LightPanel1.GradientUse = True
        Me.LightPanel1.Location = New System.Drawing.Point(8, 8)
        Me.LightPanel1.Name = "LightPanel1"
        Me.LightPanel1.Size = New System.Drawing.Size(272, 168)
        Me.LightPanel1.TabIndex = 0
        '
        'txtQuestionPart
        '
        Me.txtQuestionPart.Location = New System.Drawing.Point(8, 112)
        Me.txtQuestionPart.Multiline = True
        Me.txtQuestionPart.Name = "txtQuestionPart"
        Me.txtQuestionPart.Size = New System.Drawing.Size(256, 48)
        Me.txtQuestionPart.TabIndex = 5
        '
        'cboLevels
        '
        Me.cboLevels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLevels.Location = New System.Drawing.Point(88, 40)
        Me.cboLevels.Name = "cboLevels"
        Me.cboLevels.Size = New System.Drawing.Size(176, 21)
        Me.cboLevels.TabIndex = 4
        '
        'cboCategories
        '
        Me.cboCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategories.Location = New System.Drawing.Point(88, 16)
        Me.cboCategories.Name = "cboCategories"
        Me.cboCategories.Size = New System.Drawing.Size(176, 21)
        Me.cboCategories.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(256, 40)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Μπορείτε να δώσετε ένα μέρος της ερώτησης για εύρεση :"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Επίπεδο :"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Κατηγορία :"
        '
        'LbtnCancel
        '
        Me.LbtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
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
        Me.LbtnCancel.ForeColorDown = System.Drawing.Color.LightBlue
        Me.LbtnCancel.ForeColorOver = System.Drawing.Color.White
        Me.LbtnCancel.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.LbtnCancel.GradientUse = True
        Me.LbtnCancel.Location = New System.Drawing.Point(144, 184)
        Me.LbtnCancel.Name = "LbtnCancel"
        Me.LbtnCancel.Size = New System.Drawing.Size(96, 24)
        Me.LbtnCancel.TabIndex = 4
        Me.LbtnCancel.Text = "Ακύρωση"
        Me.LbtnCancel.UseVisualStyleBackColor = False
        '
        'LbtnFind
        '
        Me.LbtnFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbtnFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LbtnFind.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.LbtnFind.BackColorDown = System.Drawing.Color.Blue
        Me.LbtnFind.BackColorDown2 = System.Drawing.Color.Aqua
        Me.LbtnFind.BackColorOver = System.Drawing.Color.Gold
        Me.LbtnFind.BackColorOver2 = System.Drawing.Color.Orange
        Me.LbtnFind.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.LbtnFind.Enlarge = False
        Me.LbtnFind.EnlargePercent = "4"
        Me.LbtnFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.LbtnFind.ForeColorDown = System.Drawing.Color.LightBlue
        Me.LbtnFind.ForeColorOver = System.Drawing.Color.White
        Me.LbtnFind.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.LbtnFind.GradientUse = True
        Me.LbtnFind.Location = New System.Drawing.Point(40, 184)
        Me.LbtnFind.Name = "LbtnFind"
        Me.LbtnFind.Size = New System.Drawing.Size(96, 24)
        Me.LbtnFind.TabIndex = 3
        Me.LbtnFind.Text = "Εύρεση"
        Me.LbtnFind.UseVisualStyleBackColor = False
        '
        'frmFindQuestions
        '
        Me.AcceptButton = Me.LbtnFind
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.LbtnCancel
        Me.ClientSize = New System.Drawing.Size(290, 215)
        Me.Controls.Add(Me.LbtnCancel)
        Me.Controls.Add(Me.LbtnFind)
        Me.Controls.Add(Me.LightPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFindQuestions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Αναζήτηση και φιλτράρισμα ερωτήσεων"
        Me.LightPanel1.ResumeLayout(False)
        Me.LightPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
