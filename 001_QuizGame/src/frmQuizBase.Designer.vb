Partial Class frmQuizBase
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
    Friend WithEvents DatQuestions As DataNavigator.DataNavigator
    Friend WithEvents DatCategories As DataNavigator.DataNavigator
    Friend WithEvents DatLevels As DataNavigator.DataNavigator
    Friend WithEvents DatSynodeytiko As DataNavigator.DataNavigator
    Friend WithEvents TbrExtra As System.Windows.Forms.ToolStrip
    Friend WithEvents TbtnFindQuestions As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbtnFilterOff As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtIDQuestion As System.Windows.Forms.TextBox
    Friend WithEvents LblImageNote As System.Windows.Forms.Label
    Friend WithEvents picBoxBase As PictureBoxFlash.PictureBoxFlash
    Friend WithEvents PnlCategoryLevels As LightPanel.LightPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboCategories As System.Windows.Forms.ComboBox
    Friend WithEvents cboLevels As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddCategory As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnAddLevel As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtQuestion As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAnswer3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAnswer2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAnswer1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rdAnswer1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdAnswer2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdAnswer3 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents picImage As PictureBoxFlash.PictureBoxFlash
    Friend WithEvents btnBrowseFile As System.Windows.Forms.Button
    Friend WithEvents btnPlay As System.Windows.Forms.Button
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents cboSynodeytiko As System.Windows.Forms.ComboBox
    Friend WithEvents txtCorrect As System.Windows.Forms.TextBox
    Friend WithEvents ImgLstIcons As System.Windows.Forms.ImageList
    Friend WithEvents chkUsed As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuizBase))
        Me.ImgLstIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.picBoxBase = New PictureBoxFlash.PictureBoxFlash
        Me.PnlCategoryLevels = New LightPanel.LightPanel
        Me.btnAddLevel = New System.Windows.Forms.Button
        Me.btnAddCategory = New System.Windows.Forms.Button
        Me.cboLevels = New System.Windows.Forms.ComboBox
        Me.cboCategories = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtQuestion = New System.Windows.Forms.TextBox
        Me.txtAnswer3 = New System.Windows.Forms.TextBox
        Me.txtAnswer2 = New System.Windows.Forms.TextBox
        Me.txtAnswer1 = New System.Windows.Forms.TextBox
        Me.rdAnswer1 = New System.Windows.Forms.RadioButton
        Me.rdAnswer2 = New System.Windows.Forms.RadioButton
        Me.rdAnswer3 = New System.Windows.Forms.RadioButton
        Me.btnBrowseFile = New System.Windows.Forms.Button
        Me.btnPlay = New System.Windows.Forms.Button
        Me.picImage = New PictureBoxFlash.PictureBoxFlash
        Me.cboSynodeytiko = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LblImageNote = New System.Windows.Forms.Label
        Me.DatSynodeytiko = New DataNavigator.DataNavigator
        Me.txtFilePath = New System.Windows.Forms.TextBox
        Me.txtCorrect = New System.Windows.Forms.TextBox
        Me.DatQuestions = New DataNavigator.DataNavigator
        Me.DatCategories = New DataNavigator.DataNavigator
        Me.DatLevels = New DataNavigator.DataNavigator
        Me.txtIDQuestion = New System.Windows.Forms.TextBox
        Me.TbrExtra = New System.Windows.Forms.ToolStrip
        Me.TbtnFindQuestions = New System.Windows.Forms.ToolStripButton
        Me.TbtnFilterOff = New System.Windows.Forms.ToolStripButton
        Me.chkUsed = New System.Windows.Forms.CheckBox
        CType(Me.picBoxBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCategoryLevels.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TbrExtra.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImgLstIcons
        '
        Me.ImgLstIcons.ImageStream = CType(resources.GetObject("ImgLstIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLstIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLstIcons.Images.SetKeyName(0, "")
        Me.ImgLstIcons.Images.SetKeyName(1, "")
        Me.ImgLstIcons.Images.SetKeyName(2, "")
        Me.ImgLstIcons.Images.SetKeyName(3, "")
        Me.ImgLstIcons.Images.SetKeyName(4, "")
        '
        'picBoxBase
        '
        Me.picBoxBase.Animating = False
        Me.picBoxBase.AnimationDelay = 1500
        Me.picBoxBase.AnimationLoop = True
        Me.picBoxBase.BackColor = System.Drawing.Color.Black
        Me.picBoxBase.FlashIn = True
        Me.picBoxBase.FlashValue = 20
        Me.picBoxBase.Image = CType(resources.GetObject("picBoxBase.Image"), System.Drawing.Image)
        Me.picBoxBase.ImageFolderAnimation = ""
        Me.picBoxBase.ImagesForAnimation = PictureBoxFlash.PictureBoxFlash.ImagesForAnimationEnum.SingleImage
        Me.picBoxBase.Location = New System.Drawing.Point(8, 38)
        Me.picBoxBase.Name = "picBoxBase"
        Me.picBoxBase.Size = New System.Drawing.Size(200, 72)
        Me.picBoxBase.SizeMode = PictureBoxFlash.PictureBoxFlash.SizeModeEnum.Zoom
        Me.picBoxBase.TabIndex = 1
        Me.picBoxBase.TabStop = False
        '
        'PnlCategoryLevels
        '
        Me.PnlCategoryLevels.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.PnlCategoryLevels.BackgroundImage = Nothing
        Me.PnlCategoryLevels.Controls.Add(Me.btnAddLevel)
        Me.PnlCategoryLevels.Controls.Add(Me.btnAddCategory)
        Me.PnlCategoryLevels.Controls.Add(Me.cboLevels)
        Me.PnlCategoryLevels.Controls.Add(Me.cboCategories)
        Me.PnlCategoryLevels.Controls.Add(Me.Label3)
        Me.PnlCategoryLevels.Controls.Add(Me.Label2)
        Me.PnlCategoryLevels.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PnlCategoryLevels.GradientUse = True
        Me.PnlCategoryLevels.Location = New System.Drawing.Point(224, 42)
        Me.PnlCategoryLevels.Name = "PnlCategoryLevels"
        Me.PnlCategoryLevels.Size = New System.Drawing.Size(304, 64)
        Me.PnlCategoryLevels.TabIndex = 2
        '
        'btnAddLevel
        '
        Me.btnAddLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnAddLevel.Location = New System.Drawing.Point(264, 32)
        Me.btnAddLevel.Name = "btnAddLevel"
        Me.btnAddLevel.Size = New System.Drawing.Size(24, 18)
        Me.btnAddLevel.TabIndex = 5
        Me.btnAddLevel.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnAddLevel, "Προσθήκη νέου Επιπέδου")
        '
        'btnAddCategory
        '
        Me.btnAddCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnAddCategory.Location = New System.Drawing.Point(264, 8)
        Me.btnAddCategory.Name = "btnAddCategory"
        Me.btnAddCategory.Size = New System.Drawing.Size(24, 18)
        Me.btnAddCategory.TabIndex = 4
        Me.btnAddCategory.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnAddCategory, "Προσθήκη νέας Κατηγορίας")
        '
        'cboLevels
        '
        Me.cboLevels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLevels.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cboLevels.Location = New System.Drawing.Point(80, 32)
        Me.cboLevels.Name = "cboLevels"
        Me.cboLevels.Size = New System.Drawing.Size(176, 21)
        Me.cboLevels.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cboLevels, "Διαλέξτε επίπεδο")
        '
        'cboCategories
        '
        Me.cboCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategories.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cboCategories.Location = New System.Drawing.Point(80, 8)
        Me.cboCategories.Name = "cboCategories"
        Me.cboCategories.Size = New System.Drawing.Size(176, 21)
        Me.cboCategories.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cboCategories, "Διαλέξτε κατηγορία")
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(8, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 23)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Επίπεδο :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Κατηγορία :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtQuestion
        '
        Me.txtQuestion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQuestion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtQuestion.Location = New System.Drawing.Point(8, 141)
        Me.txtQuestion.MaxLength = 255
        Me.txtQuestion.Multiline = True
        Me.txtQuestion.Name = "txtQuestion"
        Me.txtQuestion.Size = New System.Drawing.Size(523, 56)
        Me.txtQuestion.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtQuestion, "Δώστε την ερώτηση (μέχρι 255 χαρακτήρες)")
        '
        'txtAnswer3
        '
        Me.txtAnswer3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAnswer3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtAnswer3.Location = New System.Drawing.Point(24, 72)
        Me.txtAnswer3.MaxLength = 120
        Me.txtAnswer3.Name = "txtAnswer3"
        Me.txtAnswer3.Size = New System.Drawing.Size(384, 20)
        Me.txtAnswer3.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.txtAnswer3, "Δώστε την Απάντηση 3  (μέχρι 120 χαρακτήρες)")
        '
        'txtAnswer2
        '
        Me.txtAnswer2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAnswer2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtAnswer2.Location = New System.Drawing.Point(24, 48)
        Me.txtAnswer2.MaxLength = 120
        Me.txtAnswer2.Name = "txtAnswer2"
        Me.txtAnswer2.Size = New System.Drawing.Size(384, 20)
        Me.txtAnswer2.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.txtAnswer2, "Δώστε την Απάντηση 2  (μέχρι 120 χαρακτήρες)")
        '
        'txtAnswer1
        '
        Me.txtAnswer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAnswer1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtAnswer1.Location = New System.Drawing.Point(24, 24)
        Me.txtAnswer1.MaxLength = 120
        Me.txtAnswer1.Name = "txtAnswer1"
        Me.txtAnswer1.Size = New System.Drawing.Size(384, 20)
        Me.txtAnswer1.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.txtAnswer1, "Δώστε την Απάντηση 1  (μέχρι 120 χαρακτήρες)")
        '
        'rdAnswer1
        '
        Me.rdAnswer1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdAnswer1.Location = New System.Drawing.Point(415, 24)
        Me.rdAnswer1.Name = "rdAnswer1"
        Me.rdAnswer1.Size = New System.Drawing.Size(25, 24)
        Me.rdAnswer1.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.rdAnswer1, "Τσεκάρετε ποιά είναι η σωστή απάντηση")
        '
        'rdAnswer2
        '
        Me.rdAnswer2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdAnswer2.Location = New System.Drawing.Point(415, 48)
        Me.rdAnswer2.Name = "rdAnswer2"
        Me.rdAnswer2.Size = New System.Drawing.Size(25, 24)
        Me.rdAnswer2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.rdAnswer2, "Τσεκάρετε ποιά είναι η σωστή απάντηση")
        '
        'rdAnswer3
        '
        Me.rdAnswer3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdAnswer3.Location = New System.Drawing.Point(415, 72)
        Me.rdAnswer3.Name = "rdAnswer3"
        Me.rdAnswer3.Size = New System.Drawing.Size(25, 24)
        Me.rdAnswer3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.rdAnswer3, "Τσεκάρετε ποιά είναι η σωστή απάντηση")
        '
        'btnBrowseFile
        '
        Me.btnBrowseFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnBrowseFile.ForeColor = System.Drawing.Color.Black
        Me.btnBrowseFile.Location = New System.Drawing.Point(218, 48)
        Me.btnBrowseFile.Name = "btnBrowseFile"
        Me.btnBrowseFile.Size = New System.Drawing.Size(32, 24)
        Me.btnBrowseFile.TabIndex = 26
        Me.btnBrowseFile.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnBrowseFile, "Εύρεση συνοδευτικού αρχείου...")
        '
        'btnPlay
        '
        Me.btnPlay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnPlay.ForeColor = System.Drawing.Color.Black
        Me.btnPlay.Image = CType(resources.GetObject("btnPlay.Image"), System.Drawing.Image)
        Me.btnPlay.Location = New System.Drawing.Point(258, 48)
        Me.btnPlay.Name = "btnPlay"
        Me.btnPlay.Size = New System.Drawing.Size(32, 24)
        Me.btnPlay.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.btnPlay, "Αναπαραγωγή media")
        '
        'picImage
        '
        Me.picImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picImage.Animating = False
        Me.picImage.AnimationDelay = 1500
        Me.picImage.AnimationLoop = True
        Me.picImage.BackColor = System.Drawing.SystemColors.Control
        Me.picImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage.FlashIn = True
        Me.picImage.FlashValue = 20
        Me.picImage.Image = Nothing
        Me.picImage.ImageFolderAnimation = ""
        Me.picImage.ImagesForAnimation = PictureBoxFlash.PictureBoxFlash.ImagesForAnimationEnum.SingleImage
        Me.picImage.Location = New System.Drawing.Point(329, 16)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(120, 110)
        Me.picImage.SizeMode = PictureBoxFlash.PictureBoxFlash.SizeModeEnum.Zoom
        Me.picImage.TabIndex = 31
        Me.picImage.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picImage, "H συνοδευτική εικόνα")
        '
        'cboSynodeytiko
        '
        Me.cboSynodeytiko.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSynodeytiko.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cboSynodeytiko.Location = New System.Drawing.Point(8, 24)
        Me.cboSynodeytiko.Name = "cboSynodeytiko"
        Me.cboSynodeytiko.Size = New System.Drawing.Size(112, 21)
        Me.cboSynodeytiko.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.cboSynodeytiko, "Διαλέξτε συνοδευτικό αρχείο media για την ερώτηση")
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(0, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 23)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Ερώτηση :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.rdAnswer3)
        Me.GroupBox1.Controls.Add(Me.rdAnswer2)
        Me.GroupBox1.Controls.Add(Me.rdAnswer1)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtAnswer3)
        Me.GroupBox1.Controls.Add(Me.txtAnswer2)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtAnswer1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.chkUsed)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Green
        Me.GroupBox1.Location = New System.Drawing.Point(8, 210)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(472, 104)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Απαντήσεις :"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(399, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 16)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Σωστό :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(8, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 23)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "3."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(8, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 23)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "2."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(8, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 23)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "1."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.LblImageNote)
        Me.GroupBox2.Controls.Add(Me.DatSynodeytiko)
        Me.GroupBox2.Controls.Add(Me.cboSynodeytiko)
        Me.GroupBox2.Controls.Add(Me.picImage)
        Me.GroupBox2.Controls.Add(Me.btnPlay)
        Me.GroupBox2.Controls.Add(Me.btnBrowseFile)
        Me.GroupBox2.Controls.Add(Me.txtFilePath)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 325)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(474, 133)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Συνοδευτικό αρχείο :"
        '
        'LblImageNote
        '
        Me.LblImageNote.AutoSize = True
        Me.LblImageNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.LblImageNote.ForeColor = System.Drawing.Color.DarkViolet
        Me.LblImageNote.Location = New System.Drawing.Point(9, 112)
        Me.LblImageNote.Name = "LblImageNote"
        Me.LblImageNote.Size = New System.Drawing.Size(289, 13)
        Me.LblImageNote.TabIndex = 34
        Me.LblImageNote.Text = "Σημ : Οι διαστάσεις της εικόνας να έχουν λόγο  120:110"
        Me.LblImageNote.Visible = False
        '
        'DatSynodeytiko
        '
        Me.DatSynodeytiko.AllowAdd = True
        Me.DatSynodeytiko.AllowDelete = True
        Me.DatSynodeytiko.AllowEdit = True
        Me.DatSynodeytiko.AutoSize = True
        Me.DatSynodeytiko.AutoSizeMode = DataNavigator.DataNavigator.AutoSizeModeEnum.SameAsControlSize
        Me.DatSynodeytiko.AutoUpdateAfterMove = False
        Me.DatSynodeytiko.BackColorCaption = System.Drawing.Color.White
        Me.DatSynodeytiko.ButtonsNavigationEnable = True
        Me.DatSynodeytiko.Caption = Nothing
        Me.DatSynodeytiko.CaptionWidth = 100
        Me.DatSynodeytiko.FindTypeForString = DataNavigator.DataNavigator.FindTypeForStringEnum.LikeStartOrEqual
        Me.DatSynodeytiko.Location = New System.Drawing.Point(11, 84)
        Me.DatSynodeytiko.MatchCaseForString = True
        Me.DatSynodeytiko.Name = "DatSynodeytiko"
        Me.DatSynodeytiko.PrimaryKeyIncrementalType = DataNavigator.DataNavigator.PrimaryKeyIncrementalTypeEnum.IncrementalLong
        Me.DatSynodeytiko.RefreshAfterInsert = False
        Me.DatSynodeytiko.ShowAddButton = False
        Me.DatSynodeytiko.ShowButtonToolTips = False
        Me.DatSynodeytiko.ShowDeleteButton = False
        Me.DatSynodeytiko.ShowSaveButton = False
        Me.DatSynodeytiko.Size = New System.Drawing.Size(216, 25)
        Me.DatSynodeytiko.TabIndex = 33
        Me.DatSynodeytiko.Visible = False
        '
        'txtFilePath
        '
        Me.txtFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtFilePath.Location = New System.Drawing.Point(8, 48)
        Me.txtFilePath.MaxLength = 120
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(202, 20)
        Me.txtFilePath.TabIndex = 16
        '
        'txtCorrect
        '
        Me.txtCorrect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCorrect.Location = New System.Drawing.Point(386, 264)
        Me.txtCorrect.Name = "txtCorrect"
        Me.txtCorrect.Size = New System.Drawing.Size(48, 20)
        Me.txtCorrect.TabIndex = 19
        '
        'DatQuestions
        '
        Me.DatQuestions.AllowAdd = True
        Me.DatQuestions.AllowDelete = True
        Me.DatQuestions.AllowEdit = True
        Me.DatQuestions.AutoSize = True
        Me.DatQuestions.AutoSizeMode = DataNavigator.DataNavigator.AutoSizeModeEnum.SameAsControlSize
        Me.DatQuestions.AutoUpdateAfterMove = True
        Me.DatQuestions.BackColorCaption = System.Drawing.Color.White
        Me.DatQuestions.ButtonsNavigationEnable = True
        Me.DatQuestions.Caption = Nothing
        Me.DatQuestions.CaptionWidth = 140
        Me.DatQuestions.FindTypeForString = DataNavigator.DataNavigator.FindTypeForStringEnum.LikeStartOrEqual
        Me.DatQuestions.Location = New System.Drawing.Point(-1, 0)
        Me.DatQuestions.MatchCaseForString = True
        Me.DatQuestions.Name = "DatQuestions"
        Me.DatQuestions.PrimaryKeyIncrementalType = DataNavigator.DataNavigator.PrimaryKeyIncrementalTypeEnum.IncrementalLongAutoRow
        Me.DatQuestions.RefreshAfterInsert = False
        Me.DatQuestions.ShowAddButton = True
        Me.DatQuestions.ShowButtonToolTips = False
        Me.DatQuestions.ShowDeleteButton = True
        Me.DatQuestions.ShowSaveButton = True
        Me.DatQuestions.Size = New System.Drawing.Size(337, 25)
        Me.DatQuestions.TabIndex = 20
        '
        'DatCategories
        '
        Me.DatCategories.AllowAdd = True
        Me.DatCategories.AllowDelete = True
        Me.DatCategories.AllowEdit = True
        Me.DatCategories.AutoSize = True
        Me.DatCategories.AutoSizeMode = DataNavigator.DataNavigator.AutoSizeModeEnum.SameAsControlSize
        Me.DatCategories.AutoUpdateAfterMove = False
        Me.DatCategories.BackColorCaption = System.Drawing.Color.White
        Me.DatCategories.ButtonsNavigationEnable = True
        Me.DatCategories.Caption = Nothing
        Me.DatCategories.CaptionWidth = 100
        Me.DatCategories.FindTypeForString = DataNavigator.DataNavigator.FindTypeForStringEnum.LikeStartOrEqual
        Me.DatCategories.Location = New System.Drawing.Point(16, 114)
        Me.DatCategories.MatchCaseForString = True
        Me.DatCategories.Name = "DatCategories"
        Me.DatCategories.PrimaryKeyIncrementalType = DataNavigator.DataNavigator.PrimaryKeyIncrementalTypeEnum.IncrementalLong
        Me.DatCategories.RefreshAfterInsert = False
        Me.DatCategories.ShowAddButton = False
        Me.DatCategories.ShowButtonToolTips = False
        Me.DatCategories.ShowDeleteButton = False
        Me.DatCategories.ShowSaveButton = False
        Me.DatCategories.Size = New System.Drawing.Size(216, 25)
        Me.DatCategories.TabIndex = 21
        Me.DatCategories.Visible = False
        '
        'DatLevels
        '
        Me.DatLevels.AllowAdd = True
        Me.DatLevels.AllowDelete = True
        Me.DatLevels.AllowEdit = True
        Me.DatLevels.AutoSize = True
        Me.DatLevels.AutoSizeMode = DataNavigator.DataNavigator.AutoSizeModeEnum.SameAsControlSize
        Me.DatLevels.AutoUpdateAfterMove = False
        Me.DatLevels.BackColorCaption = System.Drawing.Color.White
        Me.DatLevels.ButtonsNavigationEnable = True
        Me.DatLevels.Caption = Nothing
        Me.DatLevels.CaptionWidth = 100
        Me.DatLevels.FindTypeForString = DataNavigator.DataNavigator.FindTypeForStringEnum.LikeStartOrEqual
        Me.DatLevels.Location = New System.Drawing.Point(312, 112)
        Me.DatLevels.MatchCaseForString = True
        Me.DatLevels.Name = "DatLevels"
        Me.DatLevels.PrimaryKeyIncrementalType = DataNavigator.DataNavigator.PrimaryKeyIncrementalTypeEnum.IncrementalLong
        Me.DatLevels.RefreshAfterInsert = False
        Me.DatLevels.ShowAddButton = False
        Me.DatLevels.ShowButtonToolTips = False
        Me.DatLevels.ShowDeleteButton = False
        Me.DatLevels.ShowSaveButton = False
        Me.DatLevels.Size = New System.Drawing.Size(216, 25)
        Me.DatLevels.TabIndex = 22
        Me.DatLevels.Visible = False
        '
        'txtIDQuestion
        '
        Me.txtIDQuestion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIDQuestion.Location = New System.Drawing.Point(386, 232)
        Me.txtIDQuestion.Name = "txtIDQuestion"
        Me.txtIDQuestion.Size = New System.Drawing.Size(48, 20)
        Me.txtIDQuestion.TabIndex = 23
        Me.txtIDQuestion.TabStop = False
        '
        'TbrExtra
        '
        Me.TbrExtra.Dock = System.Windows.Forms.DockStyle.None
        Me.TbrExtra.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TbtnFindQuestions, Me.TbtnFilterOff})
        Me.TbrExtra.Location = New System.Drawing.Point(339, 0)
        Me.TbrExtra.Name = "TbrExtra"
        Me.TbrExtra.Size = New System.Drawing.Size(56, 25)
        Me.TbrExtra.TabIndex = 24
        '
        'TbtnFindQuestions
        '
        Me.TbtnFindQuestions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TbtnFindQuestions.Image = CType(resources.GetObject("TbtnFindQuestions.Image"), System.Drawing.Image)
        Me.TbtnFindQuestions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbtnFindQuestions.Name = "TbtnFindQuestions"
        Me.TbtnFindQuestions.Size = New System.Drawing.Size(23, 22)
        Me.TbtnFindQuestions.Text = "Εύρεση ερωτήσεων"
        '
        'TbtnFilterOff
        '
        Me.TbtnFilterOff.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TbtnFilterOff.Image = CType(resources.GetObject("TbtnFilterOff.Image"), System.Drawing.Image)
        Me.TbtnFilterOff.ImageTransparentColor = System.Drawing.Color.Silver
        Me.TbtnFilterOff.Name = "TbtnFilterOff"
        Me.TbtnFilterOff.Size = New System.Drawing.Size(23, 22)
        Me.TbtnFilterOff.Text = "Απενεργοποίηση φίλτρου"
        '
        'chkUsed
        '
        Me.chkUsed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkUsed.AutoSize = True
        Me.chkUsed.Location = New System.Drawing.Point(8, 60)
        Me.chkUsed.Name = "chkUsed"
        Me.chkUsed.Size = New System.Drawing.Size(15, 14)
        Me.chkUsed.TabIndex = 25
        Me.chkUsed.UseVisualStyleBackColor = True
        '
        'frmQuizBase
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(539, 470)
        Me.Controls.Add(Me.TbrExtra)
        Me.Controls.Add(Me.DatLevels)
        Me.Controls.Add(Me.DatCategories)
        Me.Controls.Add(Me.DatQuestions)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtQuestion)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PnlCategoryLevels)
        Me.Controls.Add(Me.picBoxBase)
        Me.Controls.Add(Me.txtIDQuestion)
        Me.Controls.Add(Me.txtCorrect)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmQuizBase"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Βάση Ερωτήσεων"
        CType(Me.picBoxBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCategoryLevels.ResumeLayout(False)
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TbrExtra.ResumeLayout(False)
        Me.TbrExtra.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
