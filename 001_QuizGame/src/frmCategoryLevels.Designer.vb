<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCategoryLevels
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
        Me.LpnlCategories = New LightPanel.LightPanel()
        Me.LpnlLevels = New LightPanel.LightPanel()
        Me.TabCategoryLevels = New System.Windows.Forms.TabControl()
        Me.TabCategories = New System.Windows.Forms.TabPage()
        Me.TabLevels = New System.Windows.Forms.TabPage()
        Me.DatCategories = New DataNavigator.DataNavigator()
        Me.DatLevels = New DataNavigator.DataNavigator()
        Me.LblIDCategory = New System.Windows.Forms.Label()
        Me.LblCategory = New System.Windows.Forms.Label()
        Me.LblIDLevel = New System.Windows.Forms.Label()
        Me.LblLevelDescr = New System.Windows.Forms.Label()
        Me.LblLevelPoints = New System.Windows.Forms.Label()
        Me.txtIDCategory = New System.Windows.Forms.TextBox()
        Me.txtCategory = New System.Windows.Forms.TextBox()
        Me.txtIDLevel = New System.Windows.Forms.TextBox()
        Me.txtLevelDescr = New System.Windows.Forms.TextBox()
        Me.txtLevelPoints = New System.Windows.Forms.TextBox()
        Me.LbtnClose = New LightButton.LightButton()
        Me.TabCategoryLevels.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabCategoryLevels
        '
        Me.TabCategoryLevels.Controls.Add(Me.TabCategories)
        Me.TabCategoryLevels.Controls.Add(Me.TabLevels)
        Me.TabCategoryLevels.Location = New System.Drawing.Point(0, 0)
        Me.TabCategoryLevels.Name = "TabCategoryLevels"
        Me.TabCategoryLevels.SelectedIndex = 0
        Me.TabCategoryLevels.Size = New System.Drawing.Size(344, 140)
        Me.TabCategoryLevels.TabIndex = 0
        '
        'TabCategories
        '
        Me.TabCategories.Controls.Add(Me.LpnlCategories)
        Me.TabCategories.Name = "TabCategories"
        Me.TabCategories.Text = "Κατηγορίες"
        '
        'TabLevels
        '
        Me.TabLevels.Controls.Add(Me.LpnlLevels)
        Me.TabLevels.Name = "TabLevels"
        Me.TabLevels.Text = "Επίπεδα"
        '
        'LpnlCategories
        '
        Me.LpnlCategories.BackColor = System.Drawing.Color.Gold
        Me.LpnlCategories.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.LpnlCategories.Controls.Add(Me.DatCategories)
        Me.LpnlCategories.Controls.Add(Me.LblIDCategory)
        Me.LpnlCategories.Controls.Add(Me.txtIDCategory)
        Me.LpnlCategories.Controls.Add(Me.LblCategory)
        Me.LpnlCategories.Controls.Add(Me.txtCategory)
        Me.LpnlCategories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LpnlCategories.Name = "LpnlCategories"
        '
        'LpnlLevels
        '
        Me.LpnlLevels.BackColor = System.Drawing.Color.Gold
        Me.LpnlLevels.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.LpnlLevels.Controls.Add(Me.DatLevels)
        Me.LpnlLevels.Controls.Add(Me.LblIDLevel)
        Me.LpnlLevels.Controls.Add(Me.txtIDLevel)
        Me.LpnlLevels.Controls.Add(Me.LblLevelDescr)
        Me.LpnlLevels.Controls.Add(Me.txtLevelDescr)
        Me.LpnlLevels.Controls.Add(Me.LblLevelPoints)
        Me.LpnlLevels.Controls.Add(Me.txtLevelPoints)
        Me.LpnlLevels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LpnlLevels.Name = "LpnlLevels"
        '
        'DatCategories
        '
        Me.DatCategories.AllowAdd = True
        Me.DatCategories.AllowDelete = True
        Me.DatCategories.AllowEdit = True
        Me.DatCategories.AutoSizeMode = DataNavigator.DataNavigator.AutoSizeModeEnum.SameAsControlSize
        Me.DatCategories.AutoUpdateAfterMove = False
        Me.DatCategories.BackColorCaption = System.Drawing.Color.White
        Me.DatCategories.CaptionWidth = 80
        Me.DatCategories.Location = New System.Drawing.Point(0, 0)
        Me.DatCategories.Name = "DatCategories"
        Me.DatCategories.PrimaryKeyIncrementalType = DataNavigator.DataNavigator.PrimaryKeyIncrementalTypeEnum.IncrementalLong
        Me.DatCategories.RefreshAfterInsert = False
        Me.DatCategories.ShowButtonToolTips = True
        Me.DatCategories.Size = New System.Drawing.Size(255, 25)
        Me.DatCategories.TabIndex = 0
        '
        'DatLevels
        '
        Me.DatLevels.AllowAdd = True
        Me.DatLevels.AllowDelete = True
        Me.DatLevels.AllowEdit = True
        Me.DatLevels.AutoSizeMode = DataNavigator.DataNavigator.AutoSizeModeEnum.SameAsControlSize
        Me.DatLevels.AutoUpdateAfterMove = False
        Me.DatLevels.BackColorCaption = System.Drawing.Color.White
        Me.DatLevels.CaptionWidth = 80
        Me.DatLevels.Location = New System.Drawing.Point(0, 0)
        Me.DatLevels.Name = "DatLevels"
        Me.DatLevels.PrimaryKeyIncrementalType = DataNavigator.DataNavigator.PrimaryKeyIncrementalTypeEnum.IncrementalLong
        Me.DatLevels.RefreshAfterInsert = False
        Me.DatLevels.ShowButtonToolTips = True
        Me.DatLevels.Size = New System.Drawing.Size(255, 25)
        Me.DatLevels.TabIndex = 0
        '
        'LblIDCategory
        '
        Me.LblIDCategory.BackColor = System.Drawing.Color.Transparent
        Me.LblIDCategory.Location = New System.Drawing.Point(8, 34)
        Me.LblIDCategory.Name = "LblIDCategory"
        Me.LblIDCategory.Size = New System.Drawing.Size(90, 20)
        Me.LblIDCategory.Text = "Κωδικός :"
        '
        'txtIDCategory
        '
        Me.txtIDCategory.Location = New System.Drawing.Point(100, 32)
        Me.txtIDCategory.Name = "txtIDCategory"
        Me.txtIDCategory.ReadOnly = True
        Me.txtIDCategory.Size = New System.Drawing.Size(60, 20)
        Me.txtIDCategory.TabIndex = 1
        '
        'LblCategory
        '
        Me.LblCategory.BackColor = System.Drawing.Color.Transparent
        Me.LblCategory.Location = New System.Drawing.Point(8, 60)
        Me.LblCategory.Name = "LblCategory"
        Me.LblCategory.Size = New System.Drawing.Size(90, 20)
        Me.LblCategory.Text = "Κατηγορία :"
        '
        'txtCategory
        '
        Me.txtCategory.Location = New System.Drawing.Point(100, 58)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(220, 20)
        Me.txtCategory.TabIndex = 1
        '
        'LblIDLevel
        '
        Me.LblIDLevel.BackColor = System.Drawing.Color.Transparent
        Me.LblIDLevel.Location = New System.Drawing.Point(8, 34)
        Me.LblIDLevel.Name = "LblIDLevel"
        Me.LblIDLevel.Size = New System.Drawing.Size(90, 20)
        Me.LblIDLevel.Text = "Κωδικός :"
        '
        'txtIDLevel
        '
        Me.txtIDLevel.Location = New System.Drawing.Point(100, 32)
        Me.txtIDLevel.Name = "txtIDLevel"
        Me.txtIDLevel.ReadOnly = True
        Me.txtIDLevel.Size = New System.Drawing.Size(60, 20)
        Me.txtIDLevel.TabIndex = 1
        '
        'LblLevelDescr
        '
        Me.LblLevelDescr.BackColor = System.Drawing.Color.Transparent
        Me.LblLevelDescr.Location = New System.Drawing.Point(8, 60)
        Me.LblLevelDescr.Name = "LblLevelDescr"
        Me.LblLevelDescr.Size = New System.Drawing.Size(90, 20)
        Me.LblLevelDescr.Text = "Επίπεδο :"
        '
        'txtLevelDescr
        '
        Me.txtLevelDescr.Location = New System.Drawing.Point(100, 58)
        Me.txtLevelDescr.Name = "txtLevelDescr"
        Me.txtLevelDescr.Size = New System.Drawing.Size(220, 20)
        Me.txtLevelDescr.TabIndex = 1
        '
        'LblLevelPoints
        '
        Me.LblLevelPoints.BackColor = System.Drawing.Color.Transparent
        Me.LblLevelPoints.Location = New System.Drawing.Point(8, 86)
        Me.LblLevelPoints.Name = "LblLevelPoints"
        Me.LblLevelPoints.Size = New System.Drawing.Size(90, 20)
        Me.LblLevelPoints.Text = "Πόντοι :"
        '
        'txtLevelPoints
        '
        Me.txtLevelPoints.Location = New System.Drawing.Point(100, 84)
        Me.txtLevelPoints.Name = "txtLevelPoints"
        Me.txtLevelPoints.Size = New System.Drawing.Size(60, 20)
        Me.txtLevelPoints.TabIndex = 2
        '
        'LbtnClose
        '
        Me.LbtnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LbtnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.LbtnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.LbtnClose.ForeColor = System.Drawing.Color.White
        Me.LbtnClose.Location = New System.Drawing.Point(240, 146)
        Me.LbtnClose.Name = "LbtnClose"
        Me.LbtnClose.Size = New System.Drawing.Size(96, 24)
        Me.LbtnClose.TabIndex = 1
        Me.LbtnClose.Text = "Κλείσιμο"
        Me.LbtnClose.UseVisualStyleBackColor = False
        '
        'frmCategoryLevels
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.LbtnClose
        Me.ClientSize = New System.Drawing.Size(344, 176)
        Me.Controls.Add(Me.TabCategoryLevels)
        Me.Controls.Add(Me.LbtnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCategoryLevels"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Κατηγορίες / Επίπεδα"
        Me.TabCategoryLevels.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LpnlCategories As LightPanel.LightPanel
    Friend WithEvents LpnlLevels As LightPanel.LightPanel
    Friend WithEvents TabCategoryLevels As System.Windows.Forms.TabControl
    Friend WithEvents TabCategories As System.Windows.Forms.TabPage
    Friend WithEvents TabLevels As System.Windows.Forms.TabPage
    Friend WithEvents DatCategories As DataNavigator.DataNavigator
    Friend WithEvents DatLevels As DataNavigator.DataNavigator
    Friend WithEvents LblIDCategory As System.Windows.Forms.Label
    Friend WithEvents LblCategory As System.Windows.Forms.Label
    Friend WithEvents LblIDLevel As System.Windows.Forms.Label
    Friend WithEvents LblLevelDescr As System.Windows.Forms.Label
    Friend WithEvents LblLevelPoints As System.Windows.Forms.Label
    Friend WithEvents txtIDCategory As System.Windows.Forms.TextBox
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents txtIDLevel As System.Windows.Forms.TextBox
    Friend WithEvents txtLevelDescr As System.Windows.Forms.TextBox
    Friend WithEvents txtLevelPoints As System.Windows.Forms.TextBox
    Friend WithEvents LbtnClose As LightButton.LightButton
End Class
