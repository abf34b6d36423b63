''' <summary>
''' Main game window. It loads the question table once at startup, draws random unused questions for
''' the chosen category and level, and scores the player's answers.
''' </summary>
Public Class frmMain
    'Antikeimeno pou xeirizetai th BASH
    Dim DatQuestions As New clsDataManager.clsDataManager
    'Plithos erwthsewn sto epilegmeno set
    Dim cntQuestionSet As Integer
    'Tyxaio antikeimeno
    Dim RandomValue As New Random
    'Arithmos ths epilegmenhs erwthshs
    Dim nbrQuestion As Integer
    'Arithmos ths swsths apanthshs
    Dim CorrectAnswer As Integer
    'Diadromh arxeioy synodeytikoy
    Dim FilePathSynodeytiko As String
    'Xrwmata twn LblAnswer
    Dim AnswerColors As AnswerColorsStruct
    'Enallagh xrwmatos ston timer
    Dim swTimer As Boolean
    'Arithmos twn ticks toy timer
    Dim nbrTicksTimer As Integer
    'Pagwnei ta mouse events meta thn apanthsh
    Dim PauseMouseEvents As Boolean = False
    'Ta paths twn sounds
    Dim SoundsPath As SoundsPathStruct
    'Antikeimeno gia anaparagwgh sounds
    Dim SndPlayer As New System.Media.SoundPlayer

    'Forms Events

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Hxos exodoy
        If SoundsOn Then PlaySound(SoundsPath.QuitGame)
        'Epibebaiwsh exodoy
        If MsgBox("Θέλετε να βγείτε από το παιχνίδι;", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Εξοδος") = MsgBoxResult.Yes Then
            'Apothikeysh toy score toy trexontos paikth
            SaveCurrentPlayerScore()
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' CurrentPlayer is read straight away, so it must be filled in before this form loads.
    ''' SetAnswerColors must run before any ResetControls, because the reset colors come from
    ''' AnswerColors.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Arxikopoihsh controls toy kyriou parathyroy

        'Hmeromhnia
        StatusPnlDate.Text = " " & Format$(Now, "Long Date")
        'Paikths
        LblPlayerName.Text = CurrentPlayer.Onoma
        'Pontoi toy paikth
        LblPlayerPoints.Text = CurrentPlayer.Pontoi
        'Smiley normal image
        picSmiley.Image = ImgLstSmileys.Images("SmileyNormal.bmp")

        'Show logo image

        Me.ShowLogoImage()

        'Set Answers Colors

        Me.SetAnswerColors()

        'Set sounds for the game

        Me.SetGameSounds()

        'Anoigma toy pinaka erwthsewn
        If Not DatQuestions.Open(strConn, "Select * from Questions", CommandType.Text) Then
            MsgBox("Δεν μπορώ να ανοίξω τον πίνακα Ερωτήσεων της Βάσης", MsgBoxStyle.Exclamation, "QuizGame")
            ' The game cannot run without its questions, so it closes without the exit question.
            RemoveHandler Me.FormClosing, AddressOf frmMain_FormClosing
            Me.Close()
            Exit Sub
        End If

        'Energopoihsh kyriou parathyroy
        Me.Activate()
        'Hxos ekkinhshs
        PlaySound(SoundsPath.EntryGame)
    End Sub
    Private Sub mnuMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuQuestionsBase.Click, mnuNewPlayer.Click, mnuNewQuestion.Click, mnuCategoryLevel.Click, mnuExit.Click, mnuHighScores.Click, mnuAbout.Click, mnuSoundsOn.Click
        ' The handler matches on the control Name string, so renaming a menu item in the designer
        ' silently drops it from this Select.
        Select Case sender.name
            Case "mnuNewQuestion"
                NewQuestion()

            Case "mnuCategoryLevel"
                ChangeCategoryLevel()

            Case "mnuNewPlayer"
                NewPlayer()

            Case "mnuHighScores"
                ShowHighScores()

            Case "mnuSoundsOn"
                ' CheckOnClick flips the menu check mark by itself, and this line flips the flag.
                ' The two stay in step only if they start out equal; the designer starts the item
                ' checked.
                SoundsOn = Not SoundsOn

            Case "mnuQuestionsBase"
                QuestionBase()

            Case "mnuAbout"
                ShowAbout()

            Case "mnuExit"
                ' FormClosing asks for confirmation and saves the score, so it may cancel this
                ' close.
                Me.Close()
        End Select
    End Sub

    Private Sub TbrBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbrBtnNewPlayer.Click, TbrBtnNewQuestion.Click, TbrBtnCategoryLevel.Click, TbrBtnExit.Click, TbrBtnHighScores.Click
        Select Case sender.name
            Case "TbrBtnNewPlayer"
                NewPlayer()

            Case "TbrBtnNewQuestion"
                NewQuestion()

            Case "TbrBtnCategoryLevel"
                ChangeCategoryLevel()

            Case "TbrBtnHighScores"
                ShowHighScores()

            Case "TbrBtnExit"
                Me.Close()
        End Select
    End Sub

    Private Sub btnPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click
        ' btnPlay is hidden until NewQuestion has run ResetControls, so the path is a string here,
        ' never Nothing.
        If FilePathSynodeytiko.Length > 0 Then  'An yparxei synodeytiko arxeio
            Process.Start(FilePathSynodeytiko)  'anoikse to
        End If
    End Sub

    ''' <summary>
    ''' PauseMouseEvents is set once an answer is given, so hover and click colors cannot overwrite
    ''' the flashing of the correct answer.
    ''' </summary>
    Private Sub LblAnswer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblAnswer2.MouseDown, LblAnswer1.MouseDown, LblAnswer3.MouseDown
        'Check if PauseMouseEvents is true and if this is the case exit this procedure
        If PauseMouseEvents Then Exit Sub

        'Select Case Control
        Select Case sender.name

            Case "LblAnswer1"
                LblAnswer1.ForeColor = AnswerColors.MouseDown   'Set Answer Color

            Case "LblAnswer2"
                LblAnswer2.ForeColor = AnswerColors.MouseDown   'Set Answer Color

            Case "LblAnswer3"
                LblAnswer3.ForeColor = AnswerColors.MouseDown   'Set Answer Color

        End Select
    End Sub

    Private Sub LblAnswer_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblAnswer2.MouseHover, LblAnswer1.MouseHover, LblAnswer3.MouseHover
        'Check if PauseMouseEvents is true and if this is the case exit this procedure
        If PauseMouseEvents Then Exit Sub

        'Select Case Control
        Select Case sender.name

            Case "LblAnswer1"
                LblAnswer1.ForeColor = AnswerColors.MouseOver   'Set Answer Color

            Case "LblAnswer2"
                LblAnswer2.ForeColor = AnswerColors.MouseOver   'Set Answer Color

            Case "LblAnswer3"
                LblAnswer3.ForeColor = AnswerColors.MouseOver   'Set Answer Color

        End Select

    End Sub

    Private Sub LblAnswer_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblAnswer2.MouseLeave, LblAnswer1.MouseLeave, LblAnswer3.MouseLeave
        'Check if PauseMouseEvents is true and if this is the case exit this procedure
        If PauseMouseEvents Then Exit Sub

        'Select Case Control
        Select Case sender.name

            Case "LblAnswer1"
                LblAnswer1.ForeColor = AnswerColors.Normal  'Set Answer Color

            Case "LblAnswer2"
                LblAnswer2.ForeColor = AnswerColors.Normal  'Set Answer Color

            Case "LblAnswer3"
                LblAnswer3.ForeColor = AnswerColors.Normal   'Set Answer Color

        End Select

    End Sub

    ''' <summary>
    ''' Each label passes its own position, 1 to 3, to compare against the Correct column.
    ''' </summary>
    Private Sub LblAnswer_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblAnswer2.MouseUp, LblAnswer1.MouseUp, LblAnswer3.MouseUp
        'Check if PauseMouseEvents is true and if this is the case exit this procedure
        If PauseMouseEvents Then Exit Sub

        'Select Case Answer Label
        Select Case sender.name

            Case "LblAnswer1"
                Call CheckAnswer(1, LblAnswer1) 'Check if answer is correct and set Answer Color
            Case "LblAnswer2"
                Call CheckAnswer(2, LblAnswer2) 'Check if answer is correct and set Answer Color
            Case "LblAnswer3"
                Call CheckAnswer(3, LblAnswer3) 'Check if answer is correct and set Answer Color

        End Select
    End Sub

    Private Sub NewQuestion()
        'Katharismos twn pediwn
        Call ResetControls()

        'Elegxos an exei epilexthei katigoria / epipedo
        If Not SelectedCategoryLevel() Then
            MsgBox("Δεν έχετε επιλέξει Κατηγορία / Επίπεδο", _
                   MsgBoxStyle.Information, _
                   "Λήψη ερώτησης")
            Exit Sub    'Exit Procedure
        End If

        'Epilogh set erwthsewn gia thn epilegmenh katigoria kai epipedo
        Call SelectQuestionSet()

        ' The count is of the filtered view, so questions already marked Used are not included.
        cntQuestionSet = DatQuestions.RsCount  'Posa records epilexthikan

        ' Zero means every question for this category and level has been used, or none exists.
        If cntQuestionSet = 0 Then
            MsgBox("Δεν βρέθηκαν άλλες ερωτήσεις για την συγκεκριμένη Κατηγορία και Επίπεδο", _
                   MsgBoxStyle.Information, _
                   "Λήψη ερώτησης")
            Exit Sub    'Exit procedure
        End If

        'Random value from 0 to cntQuestionSet - 1
        nbrQuestion = RandomValue.Next(cntQuestionSet)
        ' The index is into the filtered view, not the whole table. For example, 5 matching rows
        ' give an index from 0 to 4.
        With DatQuestions.objDataView.Item(nbrQuestion)
            'Erwthsh
            LblQuestion.Text = GetDBValue(.Item("Question"))
            'Oi 3 apanthseis
            LblAnswer1.Text = GetDBValue(.Item("Answer1"))
            LblAnswer2.Text = GetDBValue(.Item("Answer2"))
            LblAnswer3.Text = GetDBValue(.Item("Answer3"))
            'Swsth apanthsh
            CorrectAnswer = GetDBValueForNumeric(.Item("Correct"))

            ' This path is kept for btnPlay. A type 1 attachment is shown as a picture instead.
            FilePathSynodeytiko = GetDBValue(.Item("Filepath"))

            'Typos synodeytikoy
            Select Case CInt(GetDBValueForNumeric(.Item("Synodeytiko_ID")))
                ' Other Synodeytiko_ID values show no attachment.
                Case 1  'Image

                    ShowQuestionImage(FilePathSynodeytiko)
                Case 2, 3   'Audio - Video
                    btnPlay.Visible = True
            End Select

            'Smiley normal image

            picSmiley.Image = ImgLstSmileys.Images("SmileyNormal.bmp")

            'Mark as used
            .Item("Used") = True
        End With

        If SoundsOn Then
            'Hxos neas erwthshs
            PlaySound(SoundsPath.NewQuestion)
        End If

    End Sub
    Private Sub ChangeCategoryLevel()
        'Allagh katigorias kai epipedoy
        Call SetWaitCursor()

        Dim objCtrlPanel As New frmSelectCategoryLevel

        ' The dialog is modal, so HasChanged is read only after it closes and before it is
        ' disposed.
        objCtrlPanel.ShowDialog(Me)

        'An egine allagh, emfanise th nea katigoria kai to neo epipedo
        If objCtrlPanel.HasChanged Then
            With CurrentQuestionProperties
                LblCategory.Text = .CategoryDescription
                LblLevel.Text = .LevelDescription
                LblQuestionPoints.Text = .LevelPoints
                'Reset labels
                Call ResetControls()
                'Hxos allaghs katigorias / epipedoy
                If SoundsOn Then PlaySound(SoundsPath.ChangeCategoryLevel)
            End With
        End If

        'Dispose control panel objects

        objCtrlPanel.Dispose()

        'Return default cursor
        Call SetDefaultCursor()
    End Sub

    Private Sub NewPlayer()
        'Cursor wait

        Call SetWaitCursor()

        'Set control panel for new player

        Dim objCtrlPanel As New frmNewPlayer

        objCtrlPanel.ShowDialog(Me)

        'Check for new player

        If objCtrlPanel.HasChangedName Then

            'Show new player

            LblPlayerName.Text = CurrentPlayer.Onoma
            LblPlayerPoints.Text = CurrentPlayer.Pontoi

            If SoundsOn Then PlaySound(SoundsPath.NewPlayer)
        End If

        objCtrlPanel.Dispose()

        'Return default cursor
        Call SetDefaultCursor()
    End Sub
    Private Sub ShowHighScores()
        'Show High Scores

        'cursor wait

        Call SetWaitCursor()

        Dim objCtrlPanel As New frmHighScores

        If SoundsOn Then PlaySound(SoundsPath.HighScores)

        objCtrlPanel.ShowDialog()

        objCtrlPanel.Dispose()

        'Return default cursor
        Call SetDefaultCursor()

    End Sub
    Private Sub QuestionBase()
        Dim objNewBase As frmEnterBase
        Dim swSucceed As Boolean = False

        'Wait cursor
        Call SetWaitCursor()

        objNewBase = New frmEnterBase
        objNewBase.ShowDialog(Me)
        ' IsSucceed is copied before Dispose so it can still be used afterwards.
        swSucceed = objNewBase.IsSucceed
        objNewBase.Dispose()

        'An egine swsta h eisodos, anoigei h forma ths bashs erwthsewn
        If swSucceed Then
            Call SetWaitCursor()
            Dim objQuizBase As New frmQuizBase

            'Show QuizBase
            objQuizBase.ShowDialog(Me)

            objQuizBase.Dispose()

            ' The question table was loaded once in frmMain_Load, so edits made in the editor are
            ' not seen until the program is restarted.
            MsgBox("Οι αλλαγές που τυχόν κάνατε στη Βάση ερωτήσεων θα ενεργοποιηθούν όταν εκτελέσετε την εφαρμογή ξανά.", _
                   MsgBoxStyle.Information, "Προπειδοποίηση")

        End If

        'Return default cursor
        Call SetDefaultCursor()
    End Sub
    Private Sub ShowAbout()
        'Show about form
        Dim objAboutform As New frmAbout

        objAboutform.ShowDialog()

        objAboutform.Dispose()
    End Sub

    Private Sub SelectQuestionSet()
        'Epilogh ws pros th katigoria kai to epipedo
        Dim FilterString As String

        'Check if Category or Level are chosen
        If Not SelectedCategoryLevel() Then Exit Sub

        Call SetWaitCursor()

        'Create Filter String Category_ID=X AND Level_ID=X AND Used=False
        FilterString = "Category_ID=" & CurrentQuestionProperties.CategoryID & _
                       " AND Level_ID=" & CurrentQuestionProperties.LevelID & _
                       " AND Used=False"

        'Select Category and Level
        DatQuestions.RsFilter(FilterString)

        'Return default cursor
        Call SetDefaultCursor()
    End Sub

    ''' <summary>
    ''' Returns True when at least one of the two IDs is above zero.
    ''' </summary>
    Private Function SelectedCategoryLevel() As Boolean
        'Return False if user has selected neither Category nor Level
        Return CurrentQuestionProperties.CategoryID > 0L Or CurrentQuestionProperties.LevelID > 0L

    End Function

    ''' <summary>
    ''' This also stops the timer and clears PauseMouseEvents, which is what lets the next question
    ''' be answered.
    ''' </summary>
    Private Sub ResetControls()
        'Resetting main form Controls

        'Katharismos erwthshs kai apanthsewn

        LblQuestion.Text = ""
        LblAnswer1.Text = ""
        LblAnswer2.Text = ""
        LblAnswer3.Text = ""

        'Κρύψε εάν ήταν φανερό το πλήκτρο του υπερσυνδέσμου
        btnPlay.Visible = False

        'Sbhse thn eikona ths erwthshs
        If Not picQuestion.Image Is Nothing Then picQuestion.Image.Dispose()
        picQuestion.Image = Nothing

        'Reset Correct Answer
        CorrectAnswer = 0

        'Reset Synodeytiko Arxeio
        FilePathSynodeytiko = ""

        'Reset Smiley

        picSmiley.Image = ImgLstSmileys.Images("SmileyNormal.bmp")

        'Stop Timer

        TimerAnswerEffect.Enabled = False

        'Reset Pause

        PauseMouseEvents = False

        'Reset Answers Colors

        LblAnswer1.ForeColor = AnswerColors.Normal
        LblAnswer1.BackColor = AnswerColors.BackColorNormal
        LblAnswer2.ForeColor = AnswerColors.Normal
        LblAnswer2.BackColor = AnswerColors.BackColorNormal
        LblAnswer3.ForeColor = AnswerColors.Normal
        LblAnswer3.BackColor = AnswerColors.BackColorNormal

        'show logo image

        Me.ShowLogoImage()

    End Sub

    Private Sub SetAnswerColors()
        'Xrwmata twn Labels Answers

        With AnswerColors
            .Normal = Color.FromKnownColor(KnownColor.ControlText)
            ' The normal back color is taken from the designer color of LblAnswer1, so changing it
            ' there changes the reset color for all three labels.
            .BackColorNormal = LblAnswer1.BackColor
            .MouseOver = Color.AliceBlue
            .MouseDown = Color.DodgerBlue
            .Correct = Color.LimeGreen
            .BackColorCorrect = Color.White
            .Wrong = Color.Red
        End With
    End Sub

    ''' <summary>
    ''' After one answer, the mouse events stay paused until the next ResetControls, so a question
    ''' can be scored only once. With no question loaded, CorrectAnswer is 0, so any click takes the
    ''' wrong branch.
    ''' </summary>
    Private Sub CheckAnswer(ByVal NbrAnswerPressed As Integer, ByRef LblAnswerPressed As Label)
        'Check answer and set colors, show smiley, play sound

        'Pause Mouse Event
        PauseMouseEvents = True

        'Start Timer (Reset color)
        TimerAnswerEffect.Enabled = True
        ' With swTimer starting True, the first tick paints BackColorCorrect.
        swTimer = True
        nbrTicksTimer = 0

        If NbrAnswerPressed <> CorrectAnswer Then
            'Wrong Answer
            LblAnswerPressed.ForeColor = AnswerColors.Wrong 'Set Label ForeColor
            'Smiley Sad

            picSmiley.Image = ImgLstSmileys.Images("SmileySad.bmp")
            If SoundsOn Then PlaySound(SoundsPath.Loose)
        Else

            'Prosthese toys pontoys toy epipedoy
            With CurrentPlayer
                ' The points added are those of the current level, not a value stored with the
                ' question.
                .Pontoi += CurrentQuestionProperties.LevelPoints
            End With
            LblPlayerPoints.Text = CurrentPlayer.Pontoi
            picSmiley.Image = ImgLstSmileys.Images("SmileyHappy.bmp")
            'Hxos swsths apanthshs
            If SoundsOn Then PlaySound(SoundsPath.Win)
        End If
    End Sub

    ''' <summary>
    ''' At a 500 ms interval, the flash runs 11 ticks, about 5.5 s. Odd ticks paint
    ''' BackColorCorrect, so the last tick, the 11th, leaves the correct label highlighted. With
    ''' CorrectAnswer 0, nothing is painted, but the ticks are still counted.
    ''' </summary>
    Private Sub TimerAnswerEffect_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerAnswerEffect.Tick
        'Sets colors for the correct answer label

        Select Case CorrectAnswer

            Case 1
                LblAnswer1.ForeColor = AnswerColors.Correct
                If swTimer Then
                    LblAnswer1.BackColor = AnswerColors.BackColorCorrect
                Else
                    LblAnswer1.BackColor = AnswerColors.BackColorNormal
                End If

            Case 2
                LblAnswer2.ForeColor = AnswerColors.Correct
                If swTimer Then
                    LblAnswer2.BackColor = AnswerColors.BackColorCorrect
                Else
                    LblAnswer2.BackColor = AnswerColors.BackColorNormal
                End If

            Case 3
                LblAnswer3.ForeColor = AnswerColors.Correct
                If swTimer Then
                    LblAnswer3.BackColor = AnswerColors.BackColorCorrect
                Else
                    LblAnswer3.BackColor = AnswerColors.BackColorNormal
                End If

        End Select

        'Change value of swTimer

        swTimer = Not swTimer

        'Count timer ticks

        nbrTicksTimer += 1

        'Stop the timer after 10 ticks
        If nbrTicksTimer > 10 Then TimerAnswerEffect.Enabled = False

    End Sub

    Private Sub SetGameSounds()
        'Oi diadromes twn sounds toy paixnidioy
        Dim PathApp As String

        ' "\..\" after the executable file name resolves to the folder holding the executable. For
        ' example, C:\Game\Quiz.exe\..\Sounds\Win.wav becomes C:\Game\Sounds\Win.wav.
        PathApp = Application.ExecutablePath & "\..\Sounds\"

        SoundsPath.NewPlayer = PathApp & "NewPlayer.wav"
        SoundsPath.NewQuestion = PathApp & "NewQuestion.wav"
        SoundsPath.ChangeCategoryLevel = PathApp & "ChangeCategoryLevel.wav"
        SoundsPath.HighScores = PathApp & "HighScores.wav"
        SoundsPath.Win = PathApp & "Win.wav"
        SoundsPath.Loose = PathApp & "Loose.wav"
        SoundsPath.EntryGame = PathApp & "EntryGame.wav"
        SoundsPath.QuitGame = PathApp & "QuitGame.wav"

    End Sub

    ''' <summary>
    ''' A single SoundPlayer plays asynchronously, so a new sound replaces one still playing. A
    ''' missing or unreadable file is silently ignored.
    ''' </summary>
    Private Sub PlaySound(ByVal SoundPath As String)
        'Paizei ena sound

        Try
            SndPlayer.SoundLocation = SoundPath
            SndPlayer.Play()
        Catch

        End Try
    End Sub


    ''' <summary>
    ''' Any error is ignored, so a missing Logo.jpg just leaves the picture empty.
    ''' </summary>
    Private Sub ShowLogoImage()
        'Emfanizei thn eikona ekkinhshs toy paixnidioy
        Try
            With picQuestion
                .FlashIn = False  ' Χωρίς εφέ εμφάνισης
                .SizeMode = PictureBoxFlash.PictureBoxFlash.SizeModeEnum.AutoSize
                ' The path resolves next to the executable, in the same way as the sound paths.
                .Image = System.Drawing.Image.FromFile(System.IO.Path.GetFullPath(Application.ExecutablePath & "\..\Logo.jpg"))
            End With
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' ShowQuestionImage turns the flash effect back on and stretches the image to the box, undoing
    ''' the logo settings.
    ''' </summary>
    Private Sub ShowQuestionImage(ByVal ImagePath As String)
        'Emfanizei thn eikona ths paroysas erwthshs
        Try
            With picQuestion
                .FlashIn = True 'Με εφέ εμφάνισης
                .SizeMode = PictureBoxFlash.PictureBoxFlash.SizeModeEnum.StretchImage
                Dim OldImage As Image = .Image
                .Image = System.Drawing.Image.FromFile(ImagePath)
                If Not OldImage Is Nothing Then OldImage.Dispose()
            End With
        Catch ex As Exception
            ' The picture stays empty and the question can still be answered.
            MsgBox("Δεν μπορώ να βρω το συνοδευτικό αρχείο εικόνας της ερώτησης" & vbCrLf & ex.Message, _
                    MsgBoxStyle.Exclamation, "Εικόνα ερώτησης")

        End Try
    End Sub

    ''' <summary>
    ''' The field names match the .wav file names built in SetGameSounds.
    ''' </summary>
    Private Structure SoundsPathStruct
        'Ta paths twn sounds toy paixnidioy
        Dim NewPlayer As String
        Dim NewQuestion As String
        Dim ChangeCategoryLevel As String
        Dim HighScores As String
        Dim Win As String
        Dim Loose As String
        Dim EntryGame As String
        Dim QuitGame As String
    End Structure

    ''' <summary>
    ''' These are the colors used for the three answer labels in each state. The set is filled once
    ''' by SetAnswerColors.
    ''' </summary>
    Private Structure AnswerColorsStruct

        Dim Normal As Color
        Dim BackColorNormal As Color
        Dim MouseOver As Color
        Dim MouseDown As Color
        Dim Correct As Color
        Dim BackColorCorrect As Color
        Dim Wrong As Color

    End Structure

End Class
