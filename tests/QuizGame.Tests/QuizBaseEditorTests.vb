Imports QuizGame

''' <summary>
''' The question base editor: the password gate, then frmQuizBase with its navigator bar,
''' frmFindQuestions and frmCategoryLevels, on a database of its own.
''' </summary>
Public Class QuizBaseEditorTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own database. Its connection string goes into Module1.strConn, so every
    ''' form in the editor opens this copy.
    ''' </summary>
    Private ReadOnly Db As New TestDatabase
    ''' <summary>
    ''' The editor is kept in this field so that Dispose can close it even after a failed assertion.
    ''' </summary>
    Private Editor As frmQuizBase

    Public Sub New()
        ' Relative paths such as "Media/..." resolve against the current directory, so it is
        ' pinned to the test output folder.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Module1.strConn = Db.ConnectionString
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Editor IsNot Nothing AndAlso Not Editor.IsDisposed Then
            ' The editor closes under a watcher, so any message raised while it closes is answered
            ' instead of blocking the test.
            Using New DialogWatcher()
                Editor.Close()
                Editor.Dispose()
            End Using
        End If
        Db.Dispose()
    End Sub

    Private Function OpenEditor() As frmQuizBase
        Editor = New frmQuizBase
        Editor.Show()
        ' DoEvents handles the messages queued by Show before the test reads the editor's fields.
        Application.DoEvents()
        Return Editor
    End Function

    Private Sub Press(ByVal nav As DataNavigator.DataNavigator, ByVal button As String)
        ' Controls(name) looks only at the navigator's direct children and returns Nothing for an
        ' unknown name, so a wrong name fails at PerformClick.
        CType(nav.Controls(button), Button).PerformClick()
    End Sub

    Private Shared Sub Login(ByVal frm As Form, ByVal password As String)
        frm.Controls.Find("txtPassword", True)(0).Text = password
        CType(frm.Controls.Find("btnOK", True)(0), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub ThePasswordOpensTheEditorFromTheMenu()
        Dim main As New frmMain
        main.Show()
        Dim caption As String = Nothing
        Using watcher As New DialogWatcher(Function(f)
                                               If TypeOf f Is frmEnterBase Then
                                                   Login(f, "CHANGE_ME")
                                                   Return True
                                               ElseIf TypeOf f Is frmQuizBase Then
                                                   ' The caption is read while the editor is still
                                                   ' open, before the callback closes it.
                                                   caption = CType(f, frmQuizBase).DatQuestions.Caption
                                                   f.Close()
                                                   Return True
                                               End If
                                               Return False
                                           End Function)
            main.mnuQuestionsBase.PerformClick()
            ' On the way to the editor only the warning caption appears, with no login error.
            Assert.Equal({"Προπειδοποίηση"}, watcher.Captions)
            main.Close()
        End Using
        ' "1 / 12" means the editor opened on the first of the twelve seeded questions.
        Assert.Equal("1 / 12", caption)
    End Sub

    <Fact>
    Public Sub ThreeWrongPasswordsCloseTheGateWithoutTheEditor()
        Dim main As New frmMain
        main.Show()
        Dim editorOpened As Boolean = False
        Using watcher As New DialogWatcher(Function(f)
                                               If TypeOf f Is frmEnterBase Then
                                                   ' The logins run in the gate's own loop, where their messages are answered.
                                                   f.BeginInvoke(New MethodInvoker(Sub()
                                                                                       For i As Integer = 1 To 3
                                                                                           Login(f, "wrong" & i)
                                                                                       Next
                                                                                   End Sub))
                                                   Return True
                                               ElseIf TypeOf f Is frmQuizBase Then
                                                   editorOpened = True
                                                   f.Close()
                                                   Return True
                                               End If
                                               Return False
                                           End Function)
            main.mnuQuestionsBase.PerformClick()
            ' The first two wrong passwords each give an "Είσοδος" message, the third gives "Τέλος
            ' προσπαθειών", and the editor is never opened.
            Assert.Equal({"Είσοδος", "Είσοδος", "Τέλος προσπαθειών"}, watcher.Captions)
            main.Close()
        End Using
        Assert.False(editorOpened)
    End Sub

    <Fact>
    Public Sub CancelClosesTheGate()
        Dim gate As New frmEnterBase
        gate.Show()
        CType(gate.Controls.Find("btnCancel", True)(0), Button).PerformClick()
        ' Cancel hides the gate and leaves IsSucceed False.
        Assert.False(gate.Visible)
        Assert.False(gate.IsSucceed)
    End Sub

    <Fact>
    Public Sub BrowseShowsEachQuestionWithItsFields()
        OpenEditor()
        ' The caption reads position / count; row 1 belongs to category "Ιστορία" at level
        ' "Εύκολο", and answer 1 is its correct answer.
        Assert.Equal("1 / 12", Editor.DatQuestions.Caption)
        Assert.Equal("Ιστορία", Editor.cboCategories.Text)
        Assert.Equal("Εύκολο", Editor.cboLevels.Text)
        Assert.Equal("Αθήνα", Editor.txtAnswer1.Text)
        Assert.True(Editor.rdAnswer1.Checked)
        Press(Editor.DatQuestions, "btnNext")
        Assert.Equal("2 / 12", Editor.DatQuestions.Caption)
        Assert.True(Editor.rdAnswer2.Checked)
        ' Row 2 carries an image attachment, so its kind and file path are filled.
        Assert.Equal("Εικόνα", Editor.cboSynodeytiko.Text)
        Assert.Equal("Media/Image1.png", Editor.txtFilePath.Text)
        Press(Editor.DatQuestions, "btnLast")
        Assert.Equal("12 / 12", Editor.DatQuestions.Caption)
        Assert.Contains("σχετικότητας", Editor.txtQuestion.Text)
        Assert.True(Editor.rdAnswer3.Checked)
        Press(Editor.DatQuestions, "btnPrevious")
        Press(Editor.DatQuestions, "btnFirst")
        ' Previous followed by First returns to position 1.
        Assert.Equal("1 / 12", Editor.DatQuestions.Caption)
    End Sub

    <Fact>
    Public Sub AnEditIsSavedBySaveAndByMovingOn()
        OpenEditor()
        Editor.txtQuestion.Text = "Αλλαγμένη ερώτηση;"
        Editor.rdAnswer3.Checked = True
        ' Save writes row 1 at once; choosing rdAnswer3 stores Correct as 3.
        Press(Editor.DatQuestions, "btnSave")
        ' In SQLite, || joins strings, so a single Scalar checks two columns.
        Assert.Equal("Αλλαγμένη ερώτηση;|3", Db.Scalar("select Question || '|' || Correct from Questions where ID_Question=1"))
        Press(Editor.DatQuestions, "btnNext")
        Editor.txtAnswer1.Text = "Κανείς"
        Editor.chkUsed.Checked = True
        ' Unlike the bare navigator in DataNavigatorTests, moving on here writes the edit: Answer1
        ' and Used = 1 from the checkbox.
        Press(Editor.DatQuestions, "btnNext")
        Assert.Equal("Κανείς|1", Db.Scalar("select Answer1 || '|' || Used from Questions where ID_Question=2"))
    End Sub

    <Fact>
    Public Sub ValidQuestionRefusesAMissingCategoryOrFile()
        OpenEditor()
        Using watcher As New DialogWatcher()
            Editor.cboCategories.SelectedIndex = -1
            ' With no category chosen, the move is refused: the caption stays at 1 / 12 and the
            ' first caption, "Αποθήκευση ερώτησης", is raised.
            Press(Editor.DatQuestions, "btnNext")
            Assert.Equal("1 / 12", Editor.DatQuestions.Caption)
            Editor.cboCategories.SelectedIndex = 0
            Editor.cboSynodeytiko.SelectedIndex = 1
            Editor.txtFilePath.Text = "Media/none.png"
            ' Image kind with a file that does not exist under the pinned directory is refused
            ' with "Αρχείο εικόνας".
            Press(Editor.DatQuestions, "btnSave")
            Assert.Equal({"Αποθήκευση ερώτησης", "Αρχείο εικόνας"}, watcher.Captions)
        End Using
        ' ifnull keeps a null Filepath from turning the whole concatenation null; "0|" shows that
        ' neither the kind nor the path was written.
        Assert.Equal("0|", Db.Scalar("select Synodeytiko_ID || '|' || ifnull(Filepath, '') from Questions where ID_Question=1"))
    End Sub

    <Fact>
    Public Sub AddSavesTheNewQuestionAndFindsItAgain()
        OpenEditor()
        Press(Editor.DatQuestions, "btnAdd")
        ' While adding, "+" stands in for the position, and 13 is offered as the next ID after the
        ' twelve rows.
        Assert.Equal("+ / 12", Editor.DatQuestions.Caption)
        Assert.Equal("13", Editor.txtIDQuestion.Text)
        Editor.cboCategories.SelectedIndex = 2
        Editor.cboLevels.SelectedIndex = 0
        Editor.txtQuestion.Text = "Πόσα πόδια έχει η αράχνη;"
        Editor.txtAnswer1.Text = "Έξι"
        Editor.txtAnswer2.Text = "Οκτώ"
        Editor.txtAnswer3.Text = "Δέκα"
        Editor.rdAnswer2.Checked = True
        Press(Editor.DatQuestions, "btnSave")
        ' In the editor's combos, index + 1 gives the ID here (category index 2 is Category_ID 3,
        ' level index 0 is Level_ID 1), and Used defaults to 0.
        Assert.Equal("3|1|Πόσα πόδια έχει η αράχνη;|2|0", Db.Scalar("select Category_ID || '|' || Level_ID || '|' || Question || '|' || Correct || '|' || Used from Questions where ID_Question=13"))
        ' After saving, the new question becomes the current row, 13 of 13.
        Assert.Equal("13 / 13", Editor.DatQuestions.Caption)
        Assert.Equal("13", Editor.txtIDQuestion.Text)
    End Sub

    <Fact>
    Public Sub DeleteWhileAddingCancelsTheNewQuestion()
        OpenEditor()
        Press(Editor.DatQuestions, "btnNext")
        Press(Editor.DatQuestions, "btnAdd")
        Using New DialogWatcher()
            Press(Editor.DatQuestions, "btnDelete")
        End Using
        ' Delete during an add cancels the new row and returns to question 2, where the add began.
        Assert.Equal("2 / 12", Editor.DatQuestions.Caption)
        Assert.Equal("2", Editor.txtIDQuestion.Text)
        Press(Editor.DatQuestions, "btnAdd")
        ' The next Add offers 13 again, so the cancelled row used up no ID.
        Assert.Equal("13", Editor.txtIDQuestion.Text)
    End Sub

    <Fact>
    Public Sub DeleteAsksAndRemovesTheQuestion()
        OpenEditor()
        Press(Editor.DatQuestions, "btnNext")
        Using watcher As New DialogWatcher()
            ' A No reply to the delete question leaves all twelve rows; the Yes reply that follows
            ' removes question 2.
            watcher.Answer = DialogResult.No
            Press(Editor.DatQuestions, "btnDelete")
            Assert.Equal("12", Db.Scalar("select count(*) from Questions"))
            watcher.Answer = DialogResult.Yes
            Press(Editor.DatQuestions, "btnDelete")
        End Using
        Assert.Equal("0", Db.Scalar("select count(*) from Questions where ID_Question=2"))
        Assert.Equal("11", Db.Scalar("select count(*) from Questions"))
        ' After the delete the count in the caption drops to 11.
        Assert.EndsWith("/ 11", Editor.DatQuestions.Caption)
    End Sub

    <Fact>
    Public Sub TheKindComboShowsTheControlsOfTheKind()
        OpenEditor()
        ' Row 1 has no attachment, so the file path box is hidden.
        Assert.False(Editor.txtFilePath.Visible)
        Editor.cboSynodeytiko.SelectedIndex = 1
        ' Index 1, the image kind seen on row 2, shows the picture box but not the play button;
        ' index 2 shows the reverse.
        Assert.True(Editor.picImage.Visible)
        Assert.False(Editor.btnPlay.Visible)
        Editor.cboSynodeytiko.SelectedIndex = 2
        Assert.True(Editor.btnPlay.Visible)
        Assert.False(Editor.picImage.Visible)
    End Sub

    ''' <summary>
    ''' Finds through the editor's toolbar, and returns the filter that frmFindQuestions made.
    ''' </summary>
    Private Function Find(ByVal category As Integer, ByVal part As String, Optional ByVal level As Integer = 0) As String
        ' filter stays Nothing if frmFindQuestions never opens. The category and level arguments
        ' are combo indexes in the find dialog, where index 0 adds no condition.
        Dim filter As String = Nothing
        Using New DialogWatcher(Function(f)
                                    Dim dlg = TryCast(f, frmFindQuestions)
                                    If dlg Is Nothing Then Return False
                                    dlg.cboCategories.SelectedIndex = category
                                    dlg.cboLevels.SelectedIndex = level
                                    dlg.txtQuestionPart.Text = part
                                    dlg.LbtnFind.PerformClick()
                                    filter = dlg.FilterRow
                                    Return True
                                End Function)
            Editor.TbtnFindQuestions.PerformClick()
        End Using
        Return filter
    End Function

    <Fact>
    Public Sub FindFiltersAndFilterOffStaysOnTheQuestion()
        OpenEditor()
        Find(3, "")
        ' Category 3 holds four questions, and the caption marks the filtered set.
        Assert.Equal("1 / 4 (Φίλτρο)", Editor.DatQuestions.Caption)
        Assert.True(Editor.TbtnFilterOff.Visible)
        Press(Editor.DatQuestions, "btnNext")
        ' The second filtered question is ID 10.
        Assert.Equal("10", Editor.txtIDQuestion.Text)
        Using watcher As New DialogWatcher()
            Find(1, "Αϊνστάιν")
            ' A find for "Αϊνστάιν" in category 1 raises one message and keeps the previous filter
            ' and position, 2 / 4.
            Assert.Equal(1, watcher.Captions.Count)
        End Using
        Assert.Equal("2 / 4 (Φίλτρο)", Editor.DatQuestions.Caption)
        Editor.TbtnFilterOff.PerformClick()
        ' Turning the filter off stays on question 10, now shown at its place among all twelve.
        Assert.Equal("10 / 12", Editor.DatQuestions.Caption)
        Assert.Equal("10", Editor.txtIDQuestion.Text)
        Assert.False(Editor.TbtnFilterOff.Visible)
    End Sub

    <Fact>
    Public Sub FindFromTheLastQuestionMovesOntoTheFilteredQuestions()
        OpenEditor()
        Press(Editor.DatQuestions, "btnLast")
        Editor.txtAnswer1.Text = "Νεύτων"
        Using watcher As New DialogWatcher()
            Find(3, "")
            Assert.Empty(watcher.Captions)
        End Using
        ' The unsaved edit on question 12 is saved without any message, and the filter then moves
        ' onto its first row.
        Assert.Equal("1 / 4 (Φίλτρο)", Editor.DatQuestions.Caption)
        Assert.True(Editor.TbtnFilterOff.Visible)
        Assert.Equal("Νεύτων", Db.Scalar("select Answer1 from Questions where ID_Question=12"))
    End Sub

    <Fact>
    Public Sub TheFindFilterJoinsItsConditions()
        OpenEditor()
        Using New DialogWatcher()
            ' Conditions are joined with AND; the apostrophe in O'Neil is doubled and the text is
            ' wrapped in % for LIKE. Here the find dialog's index equals the ID, unlike the
            ' editor's index + 1.
            Assert.Equal("Category_ID=2 AND Level_ID=3 AND Question LIKE '%O''Neil%'", Find(2, "O'Neil", 3))
        End Using
        Assert.Equal("Level_ID=3", Find(0, "", 3))
        ' The navigator applies the same filter text that the dialog built.
        Assert.Equal("Level_ID=3", Editor.DatQuestions.FilterText)
    End Sub

    <Fact>
    Public Sub ACategoryAddedInFrmCategoryLevelsAppearsInTheCombo()
        OpenEditor()
        Using New DialogWatcher(Function(f)
                                    Dim dlg = TryCast(f, frmCategoryLevels)
                                    If dlg Is Nothing Then Return False
                                    Press(dlg.DatCategories, "btnAdd")
                                    dlg.txtCategory.Text = "Τέχνη"
                                    Press(dlg.DatCategories, "btnSave")
                                    dlg.LbtnClose.PerformClick()
                                    Return True
                                End Function)
            Editor.btnAddCategory.PerformClick()
        End Using
        ' The new category gets ID 4, the next after the three seeded ones.
        Assert.Equal("4|Τέχνη", Db.Scalar("select ID_Category || '|' || Category from Categories where ID_Category=4"))
        Assert.Equal(4, Editor.cboCategories.Items.Count)
        ' The combo reloads with four items but stays on the current question's category.
        Assert.Equal("Ιστορία", Editor.cboCategories.Text)
    End Sub

    <Fact>
    Public Sub ALevelIsChangedAndDeletedAndTheQuestionsAreReloaded()
        OpenEditor()
        ' Question 1 is changed behind the editor's back, so the text asserted at the end proves
        ' the editor reloaded its questions after the dialog closed.
        Db.Scalar("update Questions set Question='Άλλη ερώτηση;' where ID_Question=1")
        Dim tab As Integer = -1
        Dim saved As String = Nothing
        Using New DialogWatcher(Function(f)
                                    Dim dlg = TryCast(f, frmCategoryLevels)
                                    If dlg Is Nothing Then Return False
                                    tab = dlg.TabCategoryLevels.SelectedIndex
                                    Press(dlg.DatLevels, "btnLast")
                                    dlg.txtLevelPoints.Text = "50"
                                    Press(dlg.DatLevels, "btnSave")
                                    ' The save is checked while the dialog is still open; the last
                                    ' level is ID 3.
                                    saved = Db.Scalar("select Level_Points from Levels where ID_Level=3")
                                    ' The delete runs in the dialog's own loop, where its question is answered.
                                    dlg.BeginInvoke(New MethodInvoker(Sub()
                                                                          Press(dlg.DatLevels, "btnDelete")
                                                                          dlg.LbtnClose.PerformClick()
                                                                      End Sub))
                                    Return True
                                End Function)
            Editor.btnAddLevel.PerformClick()
        End Using
        ' btnAddLevel opens the dialog on its second tab, the levels.
        Assert.Equal(1, tab)
        Assert.Equal("50", saved)
        ' Deleting one of the three levels leaves two, and the editor's combo follows.
        Assert.Equal("2", Db.Scalar("select count(*) from Levels"))
        Assert.Equal(2, Editor.cboLevels.Items.Count)
        Assert.Equal("Άλλη ερώτηση;", Editor.txtQuestion.Text)
    End Sub

    <Fact>
    Public Sub DeletingALevelWithNoQuestionShownReloadsTheEditor()
        ' Scalar is used here just to run a delete statement, which empties the questions before
        ' the editor opens.
        Db.Scalar("delete from Questions")
        OpenEditor()
        Using New DialogWatcher(Function(f)
                                    Dim dlg = TryCast(f, frmCategoryLevels)
                                    If dlg Is Nothing Then Return False
                                    dlg.BeginInvoke(New MethodInvoker(Sub()
                                                                          Press(dlg.DatLevels, "btnDelete")
                                                                          dlg.LbtnClose.PerformClick()
                                                                      End Sub))
                                    Return True
                                End Function)
            Editor.btnAddLevel.PerformClick()
        End Using
        ' Even with no question shown, the level delete goes through and the editor's combo
        ' reloads to two items.
        Assert.Equal("2", Db.Scalar("select count(*) from Levels"))
        Assert.Equal(2, Editor.cboLevels.Items.Count)
    End Sub

    <Fact>
    Public Sub DeletingIsNotOfferedWhileAQuestionIsBeingAdded()
        OpenEditor()
        Press(Editor.DatQuestions, "btnAdd")
        Dim shown As New List(Of Boolean)
        Using New DialogWatcher(Function(f)
                                    Dim dlg = TryCast(f, frmCategoryLevels)
                                    If dlg Is Nothing Then Return False
                                    shown.Add(dlg.DatCategories.Controls("btnDelete").Visible)
                                    shown.Add(dlg.DatLevels.Controls("btnDelete").Visible)
                                    dlg.LbtnClose.PerformClick()
                                    Return True
                                End Function)
            Editor.btnAddCategory.PerformClick()
        End Using
        ' While a question is being added, btnDelete is hidden in both the category and level
        ' navigators.
        Assert.Equal({False, False}, shown)
    End Sub

End Class
