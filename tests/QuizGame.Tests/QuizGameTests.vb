Imports QuizGame

''' <summary>
''' The game's jobs, run from frmMain's menu as a player runs them, on a database of its own.
''' </summary>
Public Class QuizGameTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own temporary database, because xUnit creates a new instance of the class
    ''' for every test, and Dispose deletes it when the test ends.
    ''' </summary>
    Private ReadOnly Db As New TestDatabase
    ''' <summary>
    ''' Main is set only by OpenMain, so it stays Nothing in tests that never open the form, such as
    ''' SaveCurrentPlayerScoreKeepsTheBestTen, and Dispose checks for that.
    ''' </summary>
    Private Main As frmMain

    ''' <summary>
    ''' Module1's fields are shared and outlive a single test, so every test starts by setting them
    ''' again: the connection points at this test's database, the player is a new unknown one with
    ''' no points, no category or level is chosen, and sounds are on.
    ''' </summary>
    Public Sub New()
        ' Relative paths, such as the Media file paths stored in Questions, then resolve against
        ' the test output folder.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Module1.strConn = Db.ConnectionString
        Module1.CurrentPlayer = New clsPlayer("Άγνωστος")
        Module1.CurrentQuestionProperties = New clsQuestionProperties
        Module1.SoundsOn = True
    End Sub

    ''' <summary>
    ''' Closing the form can raise the exit question, so a watcher stays alive while it closes. Its
    ''' default answer, Yes, lets the close go through. The form is disposed before the temporary
    ''' database is deleted.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Main IsNot Nothing AndAlso Not Main.IsDisposed Then
            Using New DialogWatcher()
                Main.Close()
            End Using
            Main.Dispose()
        End If
        Db.Dispose()
    End Sub

    ''' <summary>
    ''' DoEvents lets the form's Load and first paint run before a test reads its labels.
    ''' </summary>
    Private Function OpenMain() As frmMain
        Main = New frmMain
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    ''' <summary>
    ''' Category and level are zero-based list positions, not database IDs. For example, positions
    ''' (1, 2) produce CategoryID 2 and LevelID 3 with the test data. PerformClick opens the dialog
    ''' modally and returns after the handler has clicked OK on a watcher tick.
    ''' </summary>
    Private Sub ChooseCategoryLevel(ByVal category As Integer, ByVal level As Integer)
        Using New DialogWatcher(Function(f)
                                    Dim dlg = TryCast(f, frmSelectCategoryLevel)
                                    If dlg Is Nothing Then Return False
                                    ' A position of -1 leaves that list unselected.
                                    dlg.LstCategories.SelectedIndex = category
                                    dlg.LstLevels.SelectedIndex = level
                                    dlg.LbtnOK.PerformClick()
                                    Return True
                                End Function)
            Main.mnuCategoryLevel.PerformClick()
        End Using
    End Sub

    ''' <summary>
    ''' The label text is matched exactly inside quotes in the query, so the question must be unique
    ''' and must not contain a single quote. A stored Correct of "2" selects LblAnswer2.
    ''' </summary>
    Private Function CorrectLabel() As Label
        Dim correct As String = Db.Scalar("select Correct from Questions where Question='" & Main.LblQuestion.Text & "'")
        Return {Main.LblAnswer1, Main.LblAnswer2, Main.LblAnswer3}(CInt(correct) - 1)
    End Function

    <Fact>
    Public Sub StartShowsTheUnknownPlayer()
        ' A fresh form shows the player the constructor set up, with zero points and a smiley
        ' picture.
        OpenMain()
        Assert.True(Main.Visible)
        Assert.Equal("Άγνωστος", Main.LblPlayerName.Text)
        Assert.Equal("0", Main.LblPlayerPoints.Text)
        Assert.NotNull(Main.picSmiley.Image)
    End Sub

    <Fact>
    Public Sub ADatabaseThatCannotBeOpenedGivesTheMessageAndCloses()
        ' The file does not exist in the test folder, so the form's first database access fails.
        Module1.strConn = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Db.Folder & "/missing.mdb"
        ' Answering No to an exit question would keep a game with no questions open: none is asked.
        Using watcher As New DialogWatcher() With {.Answer = DialogResult.No}
            OpenMain()
            ' The watcher ticks every 100 ms and answers a box only on a tick after it first saw
            ' it, so 300 ms leaves time for the error message to appear and be answered.
            Pump(300)
            ' Exactly one message box appears, the load error; no exit question follows it.
            Assert.Equal({"QuizGame"}, watcher.Captions)
        End Using
        Assert.True(Main.IsDisposed OrElse Not Main.Visible)
    End Sub

    <Fact>
    Public Sub ChoosingCategoryAndLevelShowsThemWithThePoints()
        OpenMain()
        ' Positions (1, 2) mean the second category and the third level, which is worth 30 points.
        ' The IDs are the positions plus one only because of how the test data is numbered.
        ChooseCategoryLevel(1, 2)
        Assert.Equal("Γεωγραφία", Main.LblCategory.Text)
        Assert.Equal("Δύσκολο", Main.LblLevel.Text)
        Assert.Equal("30", Main.LblQuestionPoints.Text)
        Assert.Equal(2L, CurrentQuestionProperties.CategoryID)
        Assert.Equal(3L, CurrentQuestionProperties.LevelID)
    End Sub

    <Fact>
    Public Sub TheDialogSelectsTheStoredCategoryByItsId()
        ' With category 1 deleted, Geography moves to list position 0 but keeps ID 2. A dialog
        ' that chose by position ID-1 would therefore show the wrong category, so this test shows
        ' the dialog selects by ID.
        Db.Scalar("delete from Categories where ID_Category=1")
        OpenMain()
        CurrentQuestionProperties.CategoryID = 2
        CurrentQuestionProperties.LevelID = 2
        Dim shown As String = Nothing
        Using New DialogWatcher(Function(f)
                                    Dim dlg = TryCast(f, frmSelectCategoryLevel)
                                    If dlg Is Nothing Then Return False
                                    shown = dlg.LstCategories.Text & "|" & dlg.LstLevels.Text
                                    ' Closing without OK leaves the stored properties as they
                                    ' were; the test only reads what the dialog preselected.
                                    dlg.Close()
                                    Return True
                                End Function)
            Main.mnuCategoryLevel.PerformClick()
        End Using
        Assert.Equal("Γεωγραφία|Μέτριο", shown)
    End Sub

    <Fact>
    Public Sub OkWithAListLeftUnselectedChangesNothing()
        OpenMain()
        ' The category is left unselected while a level is chosen. After OK, both the CategoryID
        ' and the level label keep their empty state, so neither choice is applied.
        ChooseCategoryLevel(-1, 1)
        Assert.Equal(-1L, CurrentQuestionProperties.CategoryID)
        Assert.Equal("", Main.LblLevel.Text)
    End Sub

    <Fact>
    Public Sub NewQuestionDrawsOnlyUnusedQuestionsOfTheChoice()
        OpenMain()
        ' Geography at the easy level has exactly two unused questions in the test data. Two draws
        ' return both of them, and a third draw finds none.
        ChooseCategoryLevel(1, 0)
        Dim seen As New List(Of String)
        Using watcher As New DialogWatcher()
            For i As Integer = 1 To 2
                Main.mnuNewQuestion.PerformClick()
                seen.Add(Main.LblQuestion.Text)
                ' Only the mountain question is checked for a picture.
                If Main.LblQuestion.Text.Contains("βουνό") Then Assert.NotNull(Main.picQuestion.Image)
            Next
            Assert.Empty(watcher.Captions)
            ' The draw order is random, so the list is sorted before it is compared.
            seen.Sort()
            Assert.Equal({"Ποια είναι η πρωτεύουσα της Κύπρου;", "Ποιο είναι το ψηλότερο βουνό της Ελλάδας;"}, seen)
            ' The toolbar button runs the same draw. With both questions now used, it shows the
            ' "no question" message and clears the question label.
            Main.TbrBtnNewQuestion.PerformClick()
            Assert.Equal({"Λήψη ερώτησης"}, watcher.Captions)
            Assert.Equal("", Main.LblQuestion.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NewQuestionWithoutACategoryGivesTheMessage()
        OpenMain()
        Using watcher As New DialogWatcher()
            Main.mnuNewQuestion.PerformClick()
            ' When no category has been chosen yet, a draw shows the message instead of a
            ' question.
            Assert.Equal({"Λήψη ερώτησης"}, watcher.Captions)
        End Using
    End Sub

    <Fact>
    Public Sub SoundAndVideoQuestionsGetThePlayButton()
        OpenMain()
        ChooseCategoryLevel(1, 2)
        ' Drawing at this category and level gives the Cairo question, which has sound or video:
        ' it gets a play button and no picture.
        Main.mnuNewQuestion.PerformClick()
        Assert.Contains("Κάιρο", Main.LblQuestion.Text)
        Assert.True(Main.btnPlay.Visible)
        Assert.Null(Main.picQuestion.Image)
    End Sub

    <Fact>
    Public Sub ARightAnswerScoresOnceAndAWrongOneTurnsRed()
        OpenMain()
        ' The third category at the middle level, worth 20 points.
        ChooseCategoryLevel(2, 1)
        Main.mnuNewQuestion.PerformClick()
        Dim right As Label = CorrectLabel()
        RaiseMouse(right, "MouseUp")
        ' A second MouseUp on the same answer must not add points again, so the total stays at 20.
        RaiseMouse(right, "MouseUp")
        Assert.Equal("20", Main.LblPlayerPoints.Text)
        Assert.Equal(20, CurrentPlayer.Pontoi)
        ' The green colour is checked only after the message loop has run, because it depends on
        ' timer ticks or paints and not on the MouseUp alone.
        Pump(700)
        Assert.Equal(Color.LimeGreen, right.ForeColor)

        Main.mnuNewQuestion.PerformClick()
        ' Any label other than the correct one gives a wrong answer.
        Dim wrong As Label = If(CorrectLabel() Is Main.LblAnswer1, Main.LblAnswer2, Main.LblAnswer1)
        RaiseMouse(wrong, "MouseUp")
        ' A wrong answer turns red at once and leaves the score unchanged.
        Assert.Equal(Color.Red, wrong.ForeColor)
        Assert.Equal(20, CurrentPlayer.Pontoi)
    End Sub

    <Fact>
    Public Sub NewPlayerSavesTheScoreAndStartsAtZero()
        OpenMain()
        CurrentPlayer.Pontoi = 40
        Dim newName As String = "Μαρία"
        Dim dlg As frmNewPlayer = Nothing
        ' The handler reads newName each time a dialog opens, so changing newName later changes
        ' what the second dialog receives. The handler stores the form in dlg so the test can
        ' check IsDisposed afterwards.
        Using New DialogWatcher(Function(f)
                                    dlg = TryCast(f, frmNewPlayer)
                                    If dlg Is Nothing Then Return False
                                    dlg.txtPlayerName.Text = newName
                                    dlg.LbtnOK.PerformClick()
                                    Return True
                                End Function)
            Main.mnuNewPlayer.PerformClick()
            ' Before switching players, the outgoing player's 40 points are saved.
            Assert.Equal("Άγνωστος|40", Db.Scalar("select PlayerName || '|' || Points from High_Scores"))
            Assert.Equal("Μαρία", Main.LblPlayerName.Text)
            Assert.Equal("0", Main.LblPlayerPoints.Text)
            Assert.True(dlg.IsDisposed)
            ' An empty name changes nothing and saves nothing.
            CurrentPlayer.Pontoi = 10
            newName = ""
            Main.TbrBtnNewPlayer.PerformClick()
            Assert.Equal("Μαρία", CurrentPlayer.Onoma)
            ' The table still holds only the row from the first switch.
            Assert.Equal("1", Db.Scalar("select count(*) from High_Scores"))
        End Using
    End Sub

    <Fact>
    Public Sub SaveCurrentPlayerScoreKeepsTheBestTen()
        ' Nine scores, 10 through 90, leave one free place in the top ten.
        For i As Integer = 1 To 9
            Db.Scalar("insert into High_Scores (PlayerName, Points) values ('P" & i & "', " & i * 10 & ")")
        Next
        ' A score of zero is not saved, even though a place is free.
        CurrentPlayer = New clsPlayer("Zero", 0)
        SaveCurrentPlayerScore()
        Assert.Equal("9", Db.Scalar("select count(*) from High_Scores"))
        ' A score of 5 fills the tenth place.
        CurrentPlayer = New clsPlayer("Low", 5)
        SaveCurrentPlayerScore()
        Assert.Equal("10", Db.Scalar("select count(*) from High_Scores"))
        ' The table is full and its lowest score is 5. A tie with the lowest score does not get
        ' in.
        CurrentPlayer = New clsPlayer("Lower", 5)
        SaveCurrentPlayerScore()
        Assert.Equal("0", Db.Scalar("select count(*) from High_Scores where PlayerName='Lower'"))
        ' 15 beats the lowest score of 5, so that row is removed and the count stays at ten. The
        ' scores of 20 or less are then 20, 15 and 10.
        CurrentPlayer = New clsPlayer("High", 15)
        SaveCurrentPlayerScore()
        Assert.Equal("10", Db.Scalar("select count(*) from High_Scores"))
        Assert.Equal("P2,High,P1", Db.Scalar("select group_concat(PlayerName) from (select PlayerName from High_Scores where Points<=20 order by Points desc)"))
    End Sub

    <Fact>
    Public Sub HighScoresShowsTheBestFirst()
        ' The rows are inserted out of order, with a tie at 30. The grid must list the higher
        ' scores first, with Α before Γ.
        Db.Scalar("insert into High_Scores (PlayerName, Points) values ('Β', 10), ('Α', 30), ('Γ', 30)")
        OpenMain()
        Dim names As New List(Of String)
        Dim headers As New List(Of String)
        Using New DialogWatcher(Function(f)
                                    Dim dlg = TryCast(f, frmHighScores)
                                    If dlg Is Nothing Then Return False
                                    For Each row As DataGridViewRow In dlg.grdScores.Rows
                                        If Not row.IsNewRow Then names.Add(row.Cells("PlayerName").Value & ":" & row.Cells("Points").Value)
                                    Next
                                    headers.Add(dlg.grdScores.Columns("PlayerName").HeaderText)
                                    headers.Add(dlg.grdScores.Columns("Points").HeaderText)
                                    dlg.LbtnClose.PerformClick()
                                    Return True
                                End Function)
            Main.mnuHighScores.PerformClick()
        End Using
        Assert.Equal({"Α:30", "Γ:30", "Β:10"}, names)
        ' The column headers come out in Greek, not as the raw field names.
        Assert.Equal({"Όνομα παίκτη", "Πόντοι"}, headers)
    End Sub

    <Fact>
    Public Sub SoundsMenuKeepsCheckAndFlagInStep()
        OpenMain()
        ' Each click toggles both the check mark and SoundsOn, so the two always match.
        Main.mnuSoundsOn.PerformClick()
        Assert.False(Main.mnuSoundsOn.Checked)
        Assert.False(SoundsOn)
        Main.mnuSoundsOn.PerformClick()
        Assert.True(Main.mnuSoundsOn.Checked)
        Assert.True(SoundsOn)
    End Sub

    <Fact>
    Public Sub AboutOpensAndCloses()
        OpenMain()
        Dim shown As String = Nothing
        Using New DialogWatcher(Function(f)
                                    Dim dlg = TryCast(f, frmAbout)
                                    If dlg Is Nothing Then Return False
                                    shown = dlg.LblVersion.Text
                                    dlg.LbtnOK.PerformClick()
                                    Return True
                                End Function)
            Main.mnuAbout.PerformClick()
        End Using
        Assert.StartsWith("Έκδοση", shown)
    End Sub

    <Fact>
    Public Sub ExitAsksNoKeepsPlayingYesSavesTheScore()
        OpenMain()
        CurrentPlayer.Pontoi = 50
        Using watcher As New DialogWatcher()
            ' Answering No keeps the game open and saves nothing.
            watcher.Answer = DialogResult.No
            Main.mnuExit.PerformClick()
            Assert.True(Main.Visible)
            Assert.Equal("0", Db.Scalar("select count(*) from High_Scores"))
            ' Answering Yes through the toolbar button closes the game. The exit question appears
            ' once for each attempt, and the 50 points are then saved.
            watcher.Answer = DialogResult.Yes
            Main.TbrBtnExit.PerformClick()
            Assert.Equal({"Εξοδος", "Εξοδος"}, watcher.Captions)
        End Using
        Assert.Equal("Άγνωστος|50", Db.Scalar("select PlayerName || '|' || Points from High_Scores"))
    End Sub

End Class
