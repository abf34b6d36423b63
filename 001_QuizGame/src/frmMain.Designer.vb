<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.TbrMain = New System.Windows.Forms.ToolStrip()
        Me.TbrBtnNewPlayer = New System.Windows.Forms.ToolStripButton()
        Me.TbrBtnNewQuestion = New System.Windows.Forms.ToolStripButton()
        Me.TbrBtnCategoryLevel = New System.Windows.Forms.ToolStripButton()
        Me.TbrBtnHighScores = New System.Windows.Forms.ToolStripButton()
        Me.TbrBtnExit = New System.Windows.Forms.ToolStripButton()
        Me.LpnlMain = New LightPanel.LightPanel()
        Me.picSmiley = New PictureBoxFlash.PictureBoxFlash()
        Me.ImgLstSmileys = New System.Windows.Forms.ImageList(Me.components)
        Me.btnPlay = New System.Windows.Forms.Button()
        Me.LblAnswer3 = New System.Windows.Forms.Label()
        Me.LblAnswer2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LblAnswer1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LblQuestion = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LpnlCategoryLevel = New LightPanel.LightPanel()
        Me.LblQuestionPoints = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblLevel = New System.Windows.Forms.Label()
        Me.LblCategory = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LpnlPlayer = New LightPanel.LightPanel()
        Me.LblPlayerPoints = New System.Windows.Forms.Label()
        Me.LblPlayerName = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picQuestion = New PictureBoxFlash.PictureBoxFlash()
        Me.StatusPnl = New System.Windows.Forms.StatusStrip()
        Me.StLblProgrammer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusPnlDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuGame = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewQuestion = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCategoryLevel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuNewPlayer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHighScores = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSoundsOn = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuQuestionsBase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerAnswerEffect = New System.Windows.Forms.Timer(Me.components)
        Me.TbrMain.SuspendLayout()
        Me.LpnlMain.SuspendLayout()
        CType(Me.picSmiley, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LpnlCategoryLevel.SuspendLayout()
        Me.LpnlPlayer.SuspendLayout()
        CType(Me.picQuestion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusPnl.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'TbrMain
        '
        Me.TbrMain.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TbrMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TbrBtnNewPlayer, Me.TbrBtnNewQuestion, Me.TbrBtnCategoryLevel, Me.TbrBtnHighScores, Me.TbrBtnExit})
        Me.TbrMain.Location = New System.Drawing.Point(0, 24)
        Me.TbrMain.Name = "TbrMain"
        Me.TbrMain.Size = New System.Drawing.Size(568, 52)
        Me.TbrMain.TabIndex = 1
        Me.TbrMain.Text = "ToolStrip1"
        '
        'TbrBtnNewPlayer
        '
        Me.TbrBtnNewPlayer.AutoSize = False
        Me.TbrBtnNewPlayer.AutoToolTip = False
        Me.TbrBtnNewPlayer.Image = CType(resources.GetObject("TbrBtnNewPlayer.Image"), System.Drawing.Image)
        Me.TbrBtnNewPlayer.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TbrBtnNewPlayer.ImageTransparentColor = System.Drawing.Color.White
        Me.TbrBtnNewPlayer.Name = "TbrBtnNewPlayer"
        Me.TbrBtnNewPlayer.Size = New System.Drawing.Size(101, 49)
        Me.TbrBtnNewPlayer.Text = "Nέος παίκτης"
        Me.TbrBtnNewPlayer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TbrBtnNewQuestion
        '
        Me.TbrBtnNewQuestion.AutoSize = False
        Me.TbrBtnNewQuestion.AutoToolTip = False
        Me.TbrBtnNewQuestion.Image = CType(resources.GetObject("TbrBtnNewQuestion.Image"), System.Drawing.Image)
        Me.TbrBtnNewQuestion.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TbrBtnNewQuestion.ImageTransparentColor = System.Drawing.Color.White
        Me.TbrBtnNewQuestion.Name = "TbrBtnNewQuestion"
        Me.TbrBtnNewQuestion.Size = New System.Drawing.Size(101, 49)
        Me.TbrBtnNewQuestion.Text = "Νέα ερώτηση"
        Me.TbrBtnNewQuestion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TbrBtnCategoryLevel
        '
        Me.TbrBtnCategoryLevel.AutoSize = False
        Me.TbrBtnCategoryLevel.AutoToolTip = False
        Me.TbrBtnCategoryLevel.Image = CType(resources.GetObject("TbrBtnCategoryLevel.Image"), System.Drawing.Image)
        Me.TbrBtnCategoryLevel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TbrBtnCategoryLevel.ImageTransparentColor = System.Drawing.Color.White
        Me.TbrBtnCategoryLevel.Name = "TbrBtnCategoryLevel"
        Me.TbrBtnCategoryLevel.Size = New System.Drawing.Size(101, 49)
        Me.TbrBtnCategoryLevel.Text = "Κατηγορία/Επίπεδο"
        Me.TbrBtnCategoryLevel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TbrBtnHighScores
        '
        Me.TbrBtnHighScores.AutoSize = False
        Me.TbrBtnHighScores.AutoToolTip = False
        Me.TbrBtnHighScores.Image = CType(resources.GetObject("TbrBtnHighScores.Image"), System.Drawing.Image)
        Me.TbrBtnHighScores.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TbrBtnHighScores.ImageTransparentColor = System.Drawing.Color.White
        Me.TbrBtnHighScores.Name = "TbrBtnHighScores"
        Me.TbrBtnHighScores.Size = New System.Drawing.Size(101, 49)
        Me.TbrBtnHighScores.Text = "High Scores"
        Me.TbrBtnHighScores.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TbrBtnExit
        '
        Me.TbrBtnExit.AutoSize = False
        Me.TbrBtnExit.AutoToolTip = False
        Me.TbrBtnExit.Image = CType(resources.GetObject("TbrBtnExit.Image"), System.Drawing.Image)
        Me.TbrBtnExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TbrBtnExit.ImageTransparentColor = System.Drawing.Color.White
        Me.TbrBtnExit.Name = "TbrBtnExit"
        Me.TbrBtnExit.Size = New System.Drawing.Size(101, 49)
        Me.TbrBtnExit.Text = "Έξοδος"
        Me.TbrBtnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'LpnlMain
        '
        Me.LpnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LpnlMain.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.LpnlMain.BackgroundImage = Nothing
        Me.LpnlMain.Controls.Add(Me.picSmiley)
        Me.LpnlMain.Controls.Add(Me.btnPlay)
        Me.LpnlMain.Controls.Add(Me.LblAnswer3)
        Me.LpnlMain.Controls.Add(Me.LblAnswer2)
        Me.LpnlMain.Controls.Add(Me.Label10)
        Me.LpnlMain.Controls.Add(Me.Label9)
        Me.LpnlMain.Controls.Add(Me.LblAnswer1)
        Me.LpnlMain.Controls.Add(Me.Label8)
        Me.LpnlMain.Controls.Add(Me.Label7)
        Me.LpnlMain.Controls.Add(Me.LblQuestion)
        Me.LpnlMain.Controls.Add(Me.Label4)
        Me.LpnlMain.Controls.Add(Me.LpnlCategoryLevel)
        Me.LpnlMain.Controls.Add(Me.LpnlPlayer)
        Me.LpnlMain.Controls.Add(Me.picQuestion)
        Me.LpnlMain.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.LpnlMain.GradientUse = True
        Me.LpnlMain.Location = New System.Drawing.Point(0, 77)
        Me.LpnlMain.Name = "LpnlMain"
        Me.LpnlMain.Size = New System.Drawing.Size(568, 405)
        Me.LpnlMain.TabIndex = 2
        '
        'picSmiley
        '
        Me.picSmiley.Animating = False
        Me.picSmiley.AnimationDelay = 1500
        Me.picSmiley.AnimationLoop = True
        Me.picSmiley.BackColor = System.Drawing.Color.Transparent
        Me.picSmiley.FlashIn = True
        Me.picSmiley.FlashValue = 20
        Me.picSmiley.Image = Nothing
        Me.picSmiley.ImageFolderAnimation = ""
        Me.picSmiley.ImageListAnimation = Me.ImgLstSmileys
        Me.picSmiley.ImagesForAnimation = PictureBoxFlash.PictureBoxFlash.ImagesForAnimationEnum.ImageProvided
        Me.picSmiley.Location = New System.Drawing.Point(262, 170)
        Me.picSmiley.Name = "picSmiley"
        Me.picSmiley.Size = New System.Drawing.Size(32, 32)
        Me.picSmiley.SizeMode = PictureBoxFlash.PictureBoxFlash.SizeModeEnum.AutoSize
        Me.picSmiley.TabIndex = 13
        Me.picSmiley.TabStop = False
        '
        'ImgLstSmileys
        '
        Me.ImgLstSmileys.ImageStream = CType(resources.GetObject("ImgLstSmileys.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLstSmileys.TransparentColor = System.Drawing.Color.White
        Me.ImgLstSmileys.Images.SetKeyName(0, "SmileyNormal.bmp")
        Me.ImgLstSmileys.Images.SetKeyName(1, "SmileyHappy.bmp")
        Me.ImgLstSmileys.Images.SetKeyName(2, "SmileySad.bmp")
        '
        'btnPlay
        '
        Me.btnPlay.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPlay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlay.Image = CType(resources.GetObject("btnPlay.Image"), System.Drawing.Image)
        Me.btnPlay.Location = New System.Drawing.Point(111, 173)
        Me.btnPlay.Name = "btnPlay"
        Me.btnPlay.Size = New System.Drawing.Size(31, 31)
        Me.btnPlay.TabIndex = 12
        Me.btnPlay.UseVisualStyleBackColor = True
        Me.btnPlay.Visible = False
        '
        'LblAnswer3
        '
        Me.LblAnswer3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblAnswer3.BackColor = System.Drawing.Color.LightGray
        Me.LblAnswer3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblAnswer3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.LblAnswer3.Location = New System.Drawing.Point(36, 349)
        Me.LblAnswer3.Name = "LblAnswer3"
        Me.LblAnswer3.Size = New System.Drawing.Size(523, 26)
        Me.LblAnswer3.TabIndex = 11
        Me.LblAnswer3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblAnswer2
        '
        Me.LblAnswer2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblAnswer2.BackColor = System.Drawing.Color.LightGray
        Me.LblAnswer2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblAnswer2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.LblAnswer2.Location = New System.Drawing.Point(36, 320)
        Me.LblAnswer2.Name = "LblAnswer2"
        Me.LblAnswer2.Size = New System.Drawing.Size(523, 26)
        Me.LblAnswer2.TabIndex = 10
        Me.LblAnswer2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 349)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 26)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "3."
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 320)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 26)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "2."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblAnswer1
        '
        Me.LblAnswer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblAnswer1.BackColor = System.Drawing.Color.LightGray
        Me.LblAnswer1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblAnswer1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.LblAnswer1.Location = New System.Drawing.Point(36, 291)
        Me.LblAnswer1.Name = "LblAnswer1"
        Me.LblAnswer1.Size = New System.Drawing.Size(523, 26)
        Me.LblAnswer1.TabIndex = 7
        Me.LblAnswer1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 291)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 26)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "1."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(12, 270)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Απαντήσεις :"
        '
        'LblQuestion
        '
        Me.LblQuestion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblQuestion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LblQuestion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblQuestion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.LblQuestion.Location = New System.Drawing.Point(12, 204)
        Me.LblQuestion.Name = "LblQuestion"
        Me.LblQuestion.Size = New System.Drawing.Size(548, 58)
        Me.LblQuestion.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(9, 183)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Ερώτηση :"
        '
        'LpnlCategoryLevel
        '
        Me.LpnlCategoryLevel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LpnlCategoryLevel.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.LpnlCategoryLevel.BackgroundImage = Nothing
        Me.LpnlCategoryLevel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LpnlCategoryLevel.Controls.Add(Me.LblQuestionPoints)
        Me.LpnlCategoryLevel.Controls.Add(Me.Label3)
        Me.LpnlCategoryLevel.Controls.Add(Me.LblLevel)
        Me.LpnlCategoryLevel.Controls.Add(Me.LblCategory)
        Me.LpnlCategoryLevel.Controls.Add(Me.Label5)
        Me.LpnlCategoryLevel.Controls.Add(Me.Label6)
        Me.LpnlCategoryLevel.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.LpnlCategoryLevel.GradientUse = False
        Me.LpnlCategoryLevel.Location = New System.Drawing.Point(221, 90)
        Me.LpnlCategoryLevel.Name = "LpnlCategoryLevel"
        Me.LpnlCategoryLevel.Size = New System.Drawing.Size(339, 77)
        Me.LpnlCategoryLevel.TabIndex = 2
        '
        'LblQuestionPoints
        '
        Me.LblQuestionPoints.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblQuestionPoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.LblQuestionPoints.ForeColor = System.Drawing.Color.SeaGreen
        Me.LblQuestionPoints.Location = New System.Drawing.Point(295, 30)
        Me.LblQuestionPoints.Name = "LblQuestionPoints"
        Me.LblQuestionPoints.Size = New System.Drawing.Size(36, 28)
        Me.LblQuestionPoints.TabIndex = 5
        Me.LblQuestionPoints.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label3.Location = New System.Drawing.Point(239, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Βαθμοί :"
        '
        'LblLevel
        '
        Me.LblLevel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.LblLevel.ForeColor = System.Drawing.Color.SeaGreen
        Me.LblLevel.Location = New System.Drawing.Point(87, 31)
        Me.LblLevel.Name = "LblLevel"
        Me.LblLevel.Size = New System.Drawing.Size(146, 28)
        Me.LblLevel.TabIndex = 3
        Me.LblLevel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCategory
        '
        Me.LblCategory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.LblCategory.ForeColor = System.Drawing.Color.SeaGreen
        Me.LblCategory.Location = New System.Drawing.Point(87, 3)
        Me.LblCategory.Name = "LblCategory"
        Me.LblCategory.Size = New System.Drawing.Size(146, 28)
        Me.LblCategory.TabIndex = 2
        Me.LblCategory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Επίπεδο :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Κατηγορία :"
        '
        'LpnlPlayer
        '
        Me.LpnlPlayer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LpnlPlayer.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.LpnlPlayer.BackgroundImage = Nothing
        Me.LpnlPlayer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LpnlPlayer.Controls.Add(Me.LblPlayerPoints)
        Me.LpnlPlayer.Controls.Add(Me.LblPlayerName)
        Me.LpnlPlayer.Controls.Add(Me.Label2)
        Me.LpnlPlayer.Controls.Add(Me.Label1)
        Me.LpnlPlayer.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.LpnlPlayer.GradientUse = False
        Me.LpnlPlayer.Location = New System.Drawing.Point(221, 12)
        Me.LpnlPlayer.Name = "LpnlPlayer"
        Me.LpnlPlayer.Size = New System.Drawing.Size(339, 72)
        Me.LpnlPlayer.TabIndex = 1
        '
        'LblPlayerPoints
        '
        Me.LblPlayerPoints.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblPlayerPoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.LblPlayerPoints.ForeColor = System.Drawing.Color.DarkOrchid
        Me.LblPlayerPoints.Location = New System.Drawing.Point(87, 29)
        Me.LblPlayerPoints.Name = "LblPlayerPoints"
        Me.LblPlayerPoints.Size = New System.Drawing.Size(232, 28)
        Me.LblPlayerPoints.TabIndex = 3
        Me.LblPlayerPoints.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPlayerName
        '
        Me.LblPlayerName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblPlayerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.LblPlayerName.ForeColor = System.Drawing.Color.DarkOrchid
        Me.LblPlayerName.Location = New System.Drawing.Point(87, 3)
        Me.LblPlayerName.Name = "LblPlayerName"
        Me.LblPlayerName.Size = New System.Drawing.Size(232, 28)
        Me.LblPlayerName.TabIndex = 2
        Me.LblPlayerName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Πόντοι :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Παίκτης :"
        '
        'picQuestion
        '
        Me.picQuestion.Animating = False
        Me.picQuestion.AnimationDelay = 1500
        Me.picQuestion.AnimationLoop = True
        Me.picQuestion.BackColor = System.Drawing.Color.Transparent
        Me.picQuestion.FlashIn = True
        Me.picQuestion.FlashValue = 20
        Me.picQuestion.Image = Nothing
        Me.picQuestion.ImageFolderAnimation = ""
        Me.picQuestion.ImagesForAnimation = PictureBoxFlash.PictureBoxFlash.ImagesForAnimationEnum.ImageProvided
        Me.picQuestion.Location = New System.Drawing.Point(8, 9)
        Me.picQuestion.Name = "picQuestion"
        Me.picQuestion.Size = New System.Drawing.Size(193, 158)
        Me.picQuestion.SizeMode = PictureBoxFlash.PictureBoxFlash.SizeModeEnum.StretchImage
        Me.picQuestion.TabIndex = 0
        Me.picQuestion.TabStop = False
        '
        'StatusPnl
        '
        Me.StatusPnl.BackColor = System.Drawing.Color.PaleGreen
        Me.StatusPnl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StLblProgrammer, Me.ToolStripSplitButton1, Me.StatusPnlDate})
        Me.StatusPnl.Location = New System.Drawing.Point(0, 485)
        Me.StatusPnl.Name = "StatusPnl"
        Me.StatusPnl.Size = New System.Drawing.Size(568, 22)
        Me.StatusPnl.TabIndex = 3
        '
        'StLblProgrammer
        '
        Me.StLblProgrammer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.StLblProgrammer.Name = "StLblProgrammer"
        Me.StLblProgrammer.Size = New System.Drawing.Size(218, 17)
        Me.StLblProgrammer.Text = "Ανάπτυξη : Γιάννης Παπαδόπουλος v1.0 2006 "
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(16, 17)
        '
        'StatusPnlDate
        '
        Me.StatusPnlDate.Name = "StatusPnlDate"
        Me.StatusPnlDate.Size = New System.Drawing.Size(0, 17)
        '
        'mnuMain
        '
        Me.mnuMain.BackColor = System.Drawing.Color.PaleGreen
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGame})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(568, 24)
        Me.mnuMain.TabIndex = 4
        Me.mnuMain.Text = "MenuStrip1"
        '
        'mnuGame
        '
        Me.mnuGame.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewQuestion, Me.mnuCategoryLevel, Me.ToolStripMenuItem5, Me.mnuNewPlayer, Me.ToolStripMenuItem2, Me.mnuHighScores, Me.mnuSoundsOn, Me.ToolStripMenuItem3, Me.mnuQuestionsBase, Me.mnuAbout, Me.ToolStripMenuItem4, Me.mnuExit})
        Me.mnuGame.Name = "mnuGame"
        Me.mnuGame.Size = New System.Drawing.Size(56, 20)
        Me.mnuGame.Text = "Παιχνίδι"
        '
        'mnuNewQuestion
        '
        Me.mnuNewQuestion.Name = "mnuNewQuestion"
        Me.mnuNewQuestion.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuNewQuestion.Size = New System.Drawing.Size(206, 22)
        Me.mnuNewQuestion.Text = "Νέα ερώτηση"
        '
        'mnuCategoryLevel
        '
        Me.mnuCategoryLevel.Name = "mnuCategoryLevel"
        Me.mnuCategoryLevel.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuCategoryLevel.Size = New System.Drawing.Size(206, 22)
        Me.mnuCategoryLevel.Text = "Κατηγορία/Επίπεδο..."
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(203, 6)
        '
        'mnuNewPlayer
        '
        Me.mnuNewPlayer.Name = "mnuNewPlayer"
        Me.mnuNewPlayer.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuNewPlayer.Size = New System.Drawing.Size(206, 22)
        Me.mnuNewPlayer.Text = "Nέος παίκτης..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(203, 6)
        '
        'mnuHighScores
        '
        Me.mnuHighScores.Name = "mnuHighScores"
        Me.mnuHighScores.Size = New System.Drawing.Size(206, 22)
        Me.mnuHighScores.Text = "High Scores"
        '
        'mnuSoundsOn
        '
        Me.mnuSoundsOn.Checked = True
        Me.mnuSoundsOn.CheckOnClick = True
        Me.mnuSoundsOn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuSoundsOn.Name = "mnuSoundsOn"
        Me.mnuSoundsOn.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuSoundsOn.Size = New System.Drawing.Size(206, 22)
        Me.mnuSoundsOn.Text = "Ήχοι"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(203, 6)
        '
        'mnuQuestionsBase
        '
        Me.mnuQuestionsBase.Name = "mnuQuestionsBase"
        Me.mnuQuestionsBase.Size = New System.Drawing.Size(206, 22)
        Me.mnuQuestionsBase.Text = "Βάση ερωτήσεων..."
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(206, 22)
        Me.mnuAbout.Text = "Για την εφαρμογή"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(203, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuExit.Size = New System.Drawing.Size(206, 22)
        Me.mnuExit.Text = "Έξοδος"
        '
        'TimerAnswerEffect
        '
        Me.TimerAnswerEffect.Interval = 500
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(568, 507)
        Me.Controls.Add(Me.StatusPnl)
        Me.Controls.Add(Me.LpnlMain)
        Me.Controls.Add(Me.TbrMain)
        Me.Controls.Add(Me.mnuMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Παιχνίδι Γνώσεων"
        Me.TbrMain.ResumeLayout(False)
        Me.TbrMain.PerformLayout()
        Me.LpnlMain.ResumeLayout(False)
        Me.LpnlMain.PerformLayout()
        CType(Me.picSmiley, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LpnlCategoryLevel.ResumeLayout(False)
        Me.LpnlCategoryLevel.PerformLayout()
        Me.LpnlPlayer.ResumeLayout(False)
        Me.LpnlPlayer.PerformLayout()
        CType(Me.picQuestion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusPnl.ResumeLayout(False)
        Me.StatusPnl.PerformLayout()
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TbrMain As System.Windows.Forms.ToolStrip
    Friend WithEvents TbrBtnNewPlayer As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbrBtnNewQuestion As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbrBtnCategoryLevel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbrBtnHighScores As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbrBtnExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents LpnlMain As LightPanel.LightPanel
    Friend WithEvents picQuestion As PictureBoxFlash.PictureBoxFlash
    Friend WithEvents LpnlPlayer As LightPanel.LightPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblPlayerPoints As System.Windows.Forms.Label
    Friend WithEvents LblPlayerName As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LpnlCategoryLevel As LightPanel.LightPanel
    Friend WithEvents LblLevel As System.Windows.Forms.Label
    Friend WithEvents LblCategory As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LblQuestionPoints As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblQuestion As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LblAnswer1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LblAnswer3 As System.Windows.Forms.Label
    Friend WithEvents LblAnswer2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnPlay As System.Windows.Forms.Button
    Friend WithEvents StatusPnl As System.Windows.Forms.StatusStrip
    Friend WithEvents StLblProgrammer As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusPnlDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuGame As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewQuestion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCategoryLevel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuNewPlayer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHighScores As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuQuestionsBase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSoundsOn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picSmiley As PictureBoxFlash.PictureBoxFlash
    Friend WithEvents ImgLstSmileys As System.Windows.Forms.ImageList
    Friend WithEvents TimerAnswerEffect As System.Windows.Forms.Timer

End Class
