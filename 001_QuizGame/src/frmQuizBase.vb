' Edit form for quiz questions. On load it opens four data navigators (categories, levels, media
' kinds ordered by ID, and questions), fills three combo boxes from the first three, and binds the
' question fields to the question navigator. Navigator button events route to NewQuestion,
' SaveQuestion and DeleteQuestion. Leaving a record is blocked while ValidQuestion fails, and each
' completed move refreshes the caption, the correct-answer radio buttons and the media controls.
' _Synodeytiko, taken from the media combo's index, decides which file controls show and which
' checks apply, while EdMode, CurrentPos and MaxIDQuestion carry add-mode state between the add,
' save and delete paths.
Option Explicit On 
Option Compare Binary

Imports clsDataManager
Imports C1.Win.C1TrueDBGrid
Imports PictureBoxFlash

Public Class frmQuizBase

    ''' <summary>
    ''' Values 0 to 3 are cast directly from cboSynodeytiko.SelectedIndex, so the rows of
    ''' Typos_Synodeytikoy, sorted by ID_Synodeytikoy, must line up in this order: first row None,
    ''' second HasImage, third HasSound, fourth HasVideo.
    ''' </summary>
    Private Enum SynodeytikoEnum
        None = 0
        HasImage
        HasSound
        HasVideo
    End Enum
    ''' <summary>
    ''' Current media kind. It selects the controls SetFilePath shows, the filter in
    ''' btnBrowseFile_Click and the file checks in the validation routines.
    ''' </summary>
    Private _Synodeytiko As SynodeytikoEnum = SynodeytikoEnum.None

    ''' <summary>
    ''' True until Load finishes, so moves the navigator makes while the form is being set up skip
    ''' ValidQuestion in OnMoving.
    ''' </summary>
    Private _IsFirstLoading As Boolean = True
    ''' <summary>
    ''' Set only while RefreshQuestions reopens the set; ValidQuestion returns True while it is set,
    ''' so the reload's own moves are never cancelled.
    ''' </summary>
    Private _IsRefreshing As Boolean = False
    ''' <summary>
    ''' Position saved by NewQuestion before adding; DeleteQuestion returns to it when the add is
    ''' cancelled.
    ''' </summary>
    Private CurrentPos As Long
    ''' <summary>
    ''' Highest ID_Question read at load. NewQuestion adds 1 to propose the next ID and a cancelled
    ''' add subtracts it again, e.g. max 41 gives a new row 42, and cancelling brings it back to 41.
    ''' </summary>
    Private MaxIDQuestion As Long
    ''' <summary>
    ''' Navigator mode captured after add, save and delete. SaveQuestion checks it for Add to reload
    ''' and reposition, and DeleteQuestion uses it to choose between cancelling an insert and
    ''' deleting a row.
    ''' </summary>
    Private EdMode As DataNavigator.DataNavigator.EnumRsMode

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Form Events "

    ''' <summary>
    ''' Each failed Open closes the form and stops, so later navigators are opened only if every
    ''' earlier one succeeded.
    ''' </summary>
    Private Sub frmQuizBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        'Open DataNav for Category
        If Not DatCategories.Open(strConn, "Select * from Categories", CommandType.Text) Then
            Me.Close()
            Exit Sub
        End If
        '
        'Open DataNav for Level
        If Not DatLevels.Open(strConn, "Select * from Levels", CommandType.Text) Then
            Me.Close()
            Exit Sub
        End If
        '
        'Open DataNav for Synodeytiko
        If Not DatSynodeytiko.Open(strConn, "Select * from Typos_Synodeytikoy order by ID_Synodeytikoy", CommandType.Text) Then
            Me.Close()
            Exit Sub
        End If
        '
        'Open DataNav for Questions
        If Not DatQuestions.Open(strConn, "Select * from Questions", CommandType.Text) Then
            Me.Close()
            Exit Sub
        End If
        '
        MaxIDQuestion = DatQuestions.RsGetMaxValue("ID_Question")
        '
        'populate cboCategories
        With Me.cboCategories
            .DataSource = DatCategories.objDataView
            .DisplayMember = "Category"
            .ValueMember = "ID_Category"
        End With
        'populates cboLevels
        With Me.cboLevels
            .DataSource = DatLevels.objDataView
            .DisplayMember = "Level_Descr"
            .ValueMember = "ID_Level"
        End With
        'populates cboSynodeytiko
        With Me.cboSynodeytiko
            .DataSource = DatSynodeytiko.objDataView
            .DisplayMember = "Synodeytiko"
            .ValueMember = "ID_Synodeytikoy"
        End With

        ' Binding comes after the combos have their DataSource and ValueMember, so the bound ID
        ' columns can select matching items; SetCorrect then syncs the radio buttons with the
        ' bound Correct value.
        BindQuestion()
        SetCorrect()

        ' Hidden until FindQuestion leaves a filter active.
        TbtnFilterOff.Visible = False

        ' Cleared last so that only moves made after setup are validated.
        _IsFirstLoading = False
        SetDefaultCursor()
    End Sub

#End Region

#Region " DatCategories Events "

    ''' <summary>
    ''' Each navigator's OnDataError shows the error text in a critical message box under a heading
    ''' for its table; no other recovery is done.
    ''' </summary>
    Private Sub DatCategories_OnDataError(ByVal sender As Object, ByVal err As String) Handles DatCategories.OnDataError
        MsgBox("Πίνακας Κατηγοριών: " & ControlChars.NewLine & ControlChars.NewLine & err, MsgBoxStyle.Critical, "Σφάλμα δεδομένων")
    End Sub

#End Region

#Region " DatLevels Events "

    Private Sub DatLevels_OnDataError(ByVal sender As Object, ByVal err As String) Handles DatLevels.OnDataError
        MsgBox("Πίνακας Επιπέδων: " & ControlChars.NewLine & ControlChars.NewLine & err, MsgBoxStyle.Critical, "Σφάλμα δεδομένων")
    End Sub

#End Region

#Region " DatSynodeytiko Events "
    Private Sub DatSynodeytiko_OnDataError(ByVal sender As Object, ByVal err As String) Handles DatSynodeytiko.OnDataError
        MsgBox("Συνοδευτικό: " & ControlChars.NewLine & ControlChars.NewLine & err, MsgBoxStyle.Critical, "Σφάλμα δεδομένων")
    End Sub
#End Region

#Region " DatQuestion Events "

    ''' <summary>
    ''' The navigator's Add, Delete and Save buttons only delegate to the question routines below.
    ''' </summary>
    Private Sub DatQuestions_OnButtonAddClick(ByVal sender As Object) Handles DatQuestions.OnButtonAddClick
        NewQuestion()
    End Sub

    Private Sub DatQuestions_OnButtonDeleteClick(ByVal sender As Object) Handles DatQuestions.OnButtonDeleteClick
        DeleteQuestion()
    End Sub

    Private Sub DatQuestions_OnButtonSaveClick(ByVal sender As Object) Handles DatQuestions.OnButtonSaveClick
        SaveQuestion()
    End Sub

    Private Sub DatQuestions_OnDataError(ByVal sender As Object, ByVal err As String) Handles DatQuestions.OnDataError
        MsgBox("Πίνακας Ερωτήσεων: " & ControlChars.NewLine & ControlChars.NewLine & err, MsgBoxStyle.Critical, "Σφάλμα δεδομένων")
    End Sub

#End Region

#Region " Button Add Level Events "

    ''' <summary>
    ''' Opens the category/level editor on the category tab and tells it whether a question is being
    ''' added. After a deletion the question set is reloaded as well as both lists; after a save
    ''' only the two lists are rebound.
    ''' </summary>
    Private Sub btnAddCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCategory.Click
        SetWaitCursor()
        Dim frmCatLev As New frmCategoryLevels
        frmCatLev.SelectedTab = frmCategoryLevels.WhatTabEnum.Category
        ' IIf returns Object; the property gets True only when the question navigator is in Add
        ' mode.
        frmCatLev.IsAddNewModeQuestion = IIf(DatQuestions.RsMode = DataNavigator.DataNavigator.EnumRsMode.Add, True, False)
        '
        frmCatLev.ShowDialog(Me)
        '
        If frmCatLev.HasDeleted Then
            RefreshQuestions()
            RebindCategories()
            RebindLevels()
        ElseIf frmCatLev.HasSaved Then
            RebindCategories()
            RebindLevels()
        End If
        ' A form shown with ShowDialog is not disposed on close, so it is disposed here after its
        ' HasDeleted and HasSaved flags have been read.
        frmCatLev.Dispose()
    End Sub

    ''' <summary>
    ''' Same flow as btnAddCategory_Click, but opens the editor on the levels tab.
    ''' </summary>
    Private Sub btnAddLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLevel.Click
        SetWaitCursor()
        Dim frmCatLev As New frmCategoryLevels
        frmCatLev.SelectedTab = frmCategoryLevels.WhatTabEnum.Levels
        frmCatLev.IsAddNewModeQuestion = IIf(DatQuestions.RsMode = DataNavigator.DataNavigator.EnumRsMode.Add, True, False)
        '
        frmCatLev.ShowDialog(Me)
        '
        If frmCatLev.HasDeleted Then
            RefreshQuestions()
            RebindCategories()
            RebindLevels()
        ElseIf frmCatLev.HasSaved Then
            RebindCategories()
            RebindLevels()
        End If
        frmCatLev.Dispose()
    End Sub

#End Region

#Region " Question Moving Events "

    ''' <summary>
    ''' Cancels navigation while the current question fails ValidQuestion, which also shows the
    ''' reason and focuses the control at fault.
    ''' </summary>
    Private Sub DatQuestions_OnMoving(ByVal sender As Object, ByVal Direction As DataNavigator.DataNavigator.MovingDirectionEnum, ByRef CancelMove As Boolean) Handles DatQuestions.OnMoving
        If Not _IsFirstLoading Then
            If Not ValidQuestion() Then
                CancelMove = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' After each move the caption, radio buttons and media controls are refreshed. A Category_ID
    ''' or Level_ID of 0 or less counts as unset and clears the combo. Any exception is swallowed,
    ''' leaving only the steps before it done.
    ''' </summary>
    Private Sub DatQuestions_OnMoveComplete(ByVal sender As Object) Handles DatQuestions.OnMoveComplete
        Try
            ShowPosition(DatQuestions)
            SetCorrect()
            SetFilePath()
            If DatQuestions.objDataView.Item(DatQuestions.RsPosition())("Category_ID") <= 0 Then
                cboCategories.SelectedIndex = -1
            End If
            If DatQuestions.objDataView.Item(DatQuestions.RsPosition())("Level_ID") <= 0 Then
                cboLevels.SelectedIndex = -1
            End If
        Catch
        End Try
    End Sub

#End Region

#Region " Events Answers "

    ''' <summary>
    ''' Writes 1, 2 or 3 into the bound txtCorrect according to the radio button's name; SetCorrect
    ''' does the reverse mapping.
    ''' </summary>
    Private Sub rdAnswer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdAnswer1.CheckedChanged, rdAnswer2.CheckedChanged, rdAnswer3.CheckedChanged
        Select Case sender.name
            Case "rdAnswer1"
                txtCorrect.Text = CStr(1)
            Case "rdAnswer2"
                txtCorrect.Text = CStr(2)
            Case "rdAnswer3"
                txtCorrect.Text = CStr(3)
        End Select
    End Sub

#End Region

#Region " Events Searching Media "

    ''' <summary>
    ''' Index -1 is ignored. For a real row, the index becomes the media kind and the path is
    ''' cleared, so a file of the previous kind is not kept, before SetFilePath shows the matching
    ''' controls.
    ''' </summary>
    Private Sub cboSynodeytiko_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSynodeytiko.SelectedIndexChanged
        If cboSynodeytiko.SelectedIndex >= 0 Then
            _Synodeytiko = CType(cboSynodeytiko.SelectedIndex, SynodeytikoEnum)
            txtFilePath.Text = ""
            SetFilePath()
        End If
    End Sub

    ''' <summary>
    ''' The file filter follows the media kind. FilterIndex is 1-based, so it preselects JPEG (2)
    ''' for images, MP3 (2) for sound and the *.mpg entry (3) for video. With None no filter is set.
    ''' </summary>
    Private Sub btnBrowseFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseFile.Click
        Dim dlg As New OpenFileDialog
        With dlg
            .Multiselect = False
            .CheckFileExists = True
            .CheckPathExists = True
            '
            Select Case _Synodeytiko

                Case SynodeytikoEnum.HasImage
                    .Filter = "Bitmap (*.bmp)|*.bmp|JPEG (*.jpg)|*.jpg|GIF (*.gif)|*.gif|PNG (*.png)|*.png"
                    .FilterIndex = 2
                Case SynodeytikoEnum.HasSound
                    .Filter = "WAV (*.wav)|*.wav|MP3 (*.mp3)|*.mp3|Windows Media Audio (*.wma)|*.wma"
                    .FilterIndex = 2
                Case SynodeytikoEnum.HasVideo
                    .Filter = "AVI (*.avi)|*.avi|MPEG (*.mpeg)|*.mpeg|MPEG (*.mpg)|*.mpg|Windows Media Video (*.wmv)|*.wmv|QuickTime (*.mov)|*.mov"
                    .FilterIndex = 3
            End Select
            '
            If .ShowDialog(Me) = DialogResult.OK And .FileName.Length > 0 Then
                txtFilePath.Text = .FileName
                ToolTip1.SetToolTip(Me.txtFilePath, .FileName)
                txtFilePath.SelectionStart = Len(.FileName)

                If _Synodeytiko = SynodeytikoEnum.HasImage Then
                    Try
                        ' Only images get a preview here. A file that cannot be loaded clears the
                        ' preview and shows a message, but the path stays in the box.
                        Me.picImage.Image = System.Drawing.Image.FromFile(txtFilePath.Text)
                    Catch
                        Me.picImage.Image = Nothing
                        MsgBox("Δεν μπορώ να φορτώσω την εικόνα. Ελέξτε το Path : " & txtFilePath.Text & " του αρχείου εικόνας", MsgBoxStyle.Exclamation, "Αρχείο εικόνας")
                    End Try
                End If

            End If
        End With
        dlg.Dispose()
        dlg = Nothing
    End Sub

    ''' <summary>
    ''' A path that does not exist as given is tried with strAppPath prepended, e.g. "media\q1.mp3"
    ''' becomes strAppPath &amp; "media\q1.mp3". Process.Start opens the file with its associated
    ''' program, and any failure, including a file missing under both paths, is reported with the
    ''' exception message.
    ''' </summary>
    Private Sub btnPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click
        Dim strPath As String = txtFilePath.Text
        '
        If strPath.Length > 0 Then
            strPath = CType(IIf(System.IO.File.Exists(strPath), strPath, strAppPath & strPath), String)
            Try
                System.Diagnostics.Process.Start(strPath)
            Catch ex As Exception
                MsgBox("Πρόβλημα στην αναπαραγωγή του ήχου/βίντεο. Ίσως το path δεν είναι σωστό : " & txtFilePath.Text & ControlChars.NewLine & ControlChars.NewLine & ex.Message, MsgBoxStyle.Exclamation, "Αναπαραγωγή media")
            End Try
        End If

    End Sub

#End Region

#Region " Event FilePath Validation "

    ''' <summary>
    ''' An empty path is accepted. For images the file is test-loaded from the given or
    ''' strAppPath-prefixed path, and the preview is filled only if it is empty. For sound and video
    ''' only existence is checked, under either path. A failure shows a message and returns focus to
    ''' the box.
    ''' </summary>
    Private Sub txtFilePath_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFilePath.Validating
        If txtFilePath.Text.Length = 0 Then Exit Sub
        '
        If _Synodeytiko = SynodeytikoEnum.HasImage Then
            ' Declared outside the Try so Finally can dispose the test image; it stays Nothing
            ' when FromFile throws.
            Dim img As Image
            Try
                Dim strImagePath As String = txtFilePath.Text
                strImagePath = CType(IIf(System.IO.File.Exists(strImagePath), strImagePath, strAppPath & strImagePath), String)
                img = Image.FromFile(strImagePath)
                If picImage.Image Is Nothing Then
                    picImage.Image = Image.FromFile(strImagePath)
                End If
            Catch ex As Exception
                MsgBox("Δεν δώσατε σωστό Path για το αρχείο εικόνας. Ελέγξτε το path : " & txtFilePath.Text, MsgBoxStyle.Exclamation, "Αρχείο εικόνας")
                txtFilePath.Select()
            Finally
                If Not img Is Nothing Then img.Dispose()
            End Try
        ElseIf _Synodeytiko = SynodeytikoEnum.HasSound Or _Synodeytiko = SynodeytikoEnum.HasVideo Then
            Dim Typos As String = CType(IIf(_Synodeytiko = SynodeytikoEnum.HasSound, "ήχου", "βίντεο"), String)
            Dim strMediaFile As String
            strMediaFile = txtFilePath.Text
            If Not (System.IO.File.Exists(strMediaFile) Or System.IO.File.Exists(strAppPath & strMediaFile)) Then
                MsgBox("Δεν δώσατε σωστό Path για το αρχείο " & Typos & ". Ελέγξτε το path : " & txtFilePath.Text, MsgBoxStyle.Exclamation, "Αρχείο " & Typos)
                txtFilePath.Select()
            End If
        End If
    End Sub

#End Region

#Region " Events Toolstrip "

    Private Sub TbtnFindQuestions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbtnFindQuestions.Click
        FindQuestion()
    End Sub

    Private Sub TbtnFilterOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbtnFilterOff.Click
        FilterOffQuestions()
    End Sub

#End Region

#Region " Various Functions "

    ''' <summary>
    ''' Caption is the 1-based position over the count, e.g. position 0 of 25 gives "1 / 25", plus a
    ''' filter marker whenever FilterText is non-empty.
    ''' </summary>
    Private Sub ShowPosition(ByRef Dat As DataNavigator.DataNavigator)
        With Dat
            .Caption = CStr(.RsPosition + 1) & " / " & CStr(.RsCount)
            If Dat.FilterText.Length > 0 Then
                .Caption &= " (Φίλτρο)"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each control is bound to its column through the navigator. Used goes through a Binding with
    ''' Format and Parse handlers so DBNull is shown as unchecked. Called at load and again after
    ''' the question set is refreshed or reopened. On an error a message is shown, and bindings
    ''' after the failing one are left undone.
    ''' </summary>
    Private Sub BindQuestion()
        Dim bind As Binding
        Try
            With DatQuestions
                .BindData(txtIDQuestion, "ID_Question")
                .BindData(cboCategories, "Category_ID")
                .BindData(cboLevels, "Level_ID")
                .BindData(txtQuestion, "Question")
                .BindData(txtAnswer1, "Answer1")
                .BindData(txtAnswer2, "Answer2")
                .BindData(txtAnswer3, "Answer3")
                .BindData(txtCorrect, "Correct")
                .BindData(cboSynodeytiko, "Synodeytiko_ID")
                .BindData(txtFilePath, "Filepath")
                '
                bind = New Binding("Checked", .objDataView, "Used")
                AddHandler bind.Format, AddressOf chkUsed_FormatBool
                AddHandler bind.Parse, AddressOf chkUsed_ParseBool
                .BindData(chkUsed, bind)
            End With
        Catch ex As Exception
            MsgBox("Δεν μπορώ να συνδέσω τα πεδία για την ερώτηση." & ControlChars.NewLine & ex.Message, MsgBoxStyle.Critical, "Σφάλμα")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Text 1 to 3 checks the matching radio button, and other numbers leave the buttons as they
    ''' are. Empty or non-numeric text makes CInt throw, and that is ignored.
    ''' </summary>
    Private Sub SetCorrect()
        Try
            Select Case CInt(txtCorrect.Text)
                Case 1
                    rdAnswer1.Checked = True
                Case 2
                    rdAnswer2.Checked = True
                Case 3
                    rdAnswer3.Checked = True
                Case Else
            End Select

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The tooltip always carries the full path text. Visibility is then set per media kind: None
    ''' hides all file controls and drops the preview, images show the preview, and sound and video
    ''' show the play button.
    ''' </summary>
    Private Sub SetFilePath()
        Dim strFilePath As String = txtFilePath.Text
        ToolTip1.SetToolTip(Me.txtFilePath, strFilePath)
        txtFilePath.SelectionStart = Len(strFilePath)
        '
        Select Case _Synodeytiko
            Case SynodeytikoEnum.None
                txtFilePath.Visible = False
                btnBrowseFile.Visible = False
                LblImageNote.Visible = False
                btnPlay.Visible = False
                picImage.Visible = False
                picImage.Image = Nothing
            Case SynodeytikoEnum.HasImage
                LblImageNote.Visible = True
                txtFilePath.Visible = True
                btnBrowseFile.Visible = True
                btnPlay.Visible = False
                picImage.Visible = True
                Try
                    If strFilePath.Length > 0 Then
                        strFilePath = CType(IIf(System.IO.File.Exists(strFilePath), strFilePath, strAppPath & strFilePath), String)
                        ' The new image is loaded before the old one is disposed, so the picture
                        ' box never holds a disposed image; if loading throws, the old image is
                        ' replaced by Nothing in the Catch.
                        Dim OldImage As Image = picImage.Image
                        picImage.Image = Image.FromFile(strFilePath)
                        If Not OldImage Is Nothing Then OldImage.Dispose()
                    Else
                        picImage.Image = Nothing
                    End If

                Catch
                    picImage.Image = Nothing
                    MsgBox("Δεν μπορώ να βρω την εικόνα. Ελέξτε το Path : " & txtFilePath.Text & " του αρχείου εικόνας", MsgBoxStyle.Exclamation, "Αρχείο εικόνας")
                    txtFilePath.Select()
                End Try
            Case SynodeytikoEnum.HasSound, SynodeytikoEnum.HasVideo
                txtFilePath.Visible = True
                btnBrowseFile.Visible = True
                btnPlay.Visible = True
                picImage.Visible = False
                picImage.Image = Nothing
                LblImageNote.Visible = False

                ' The kind test repeats the Case condition, so only a non-empty path decides
                ' whether the file check runs.
                If strFilePath.Length > 0 AndAlso (_Synodeytiko = SynodeytikoEnum.HasSound Or _Synodeytiko = SynodeytikoEnum.HasVideo) Then
                    Dim Typos As String = CType(IIf(_Synodeytiko = SynodeytikoEnum.HasSound, "ήχου", "βίντεο"), String)
                    Dim strMediaFile As String
                    strMediaFile = strFilePath
                    If Not (System.IO.File.Exists(strMediaFile) Or System.IO.File.Exists(strAppPath & strMediaFile)) Then
                        MsgBox("Δεν δώσατε σωστό Path για το αρχείο " & Typos & ". Ελέγξτε το path : " & txtFilePath.Text, MsgBoxStyle.Exclamation, "Αρχείο " & Typos)
                        txtFilePath.Select()
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Closes and reopens the categories and reassigns the combo's source. Category_ID is then
    ''' rebound because the combo's list was replaced. Any error is swallowed, leaving whatever
    ''' steps ran before it.
    ''' </summary>
    Private Sub RebindCategories()
        Try
            With DatCategories
                .Close()
                .Open(strConn, "Select * from Categories", CommandType.Text)
                cboCategories.DataSource = .objDataView
                cboCategories.DisplayMember = "Category"
                cboCategories.ValueMember = "ID_Category"
                DatQuestions.BindData(cboCategories, "Category_ID")
            End With
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as RebindCategories for levels and Level_ID.
    ''' </summary>
    Private Sub RebindLevels()
        Try
            With DatLevels
                .Close()
                .Open(strConn, "Select * from Levels", CommandType.Text)
                cboLevels.DataSource = .objDataView
                cboLevels.DisplayMember = "Level_Descr"
                cboLevels.ValueMember = "ID_Level"
                DatQuestions.BindData(cboLevels, "Level_ID")
            End With
        Catch
        End Try
    End Sub

#End Region

#Region " Fun with Questions "

    ''' <summary>
    ''' If RsAddNew returns False, nothing changes. Otherwise the proposed ID is written to the
    ''' bound ID box, and the caption shows "+" with RsCount - 1, e.g. RsCount 26 shows "+ / 25".
    ''' Answer 1 becomes correct, Used is unchecked and the first media row is chosen. Level and
    ''' category are cleared, so ValidQuestion makes the user pick both.
    ''' </summary>
    Private Sub NewQuestion()
        Dim dat As DataNavigator.DataNavigator = Me.DatQuestions
        '
        CurrentPos = dat.RsPosition
        If dat.RsAddNew Then
            MaxIDQuestion += 1
            txtIDQuestion.Text = CStr(MaxIDQuestion)
            dat.Caption = "+" & " / " & CStr(dat.RsCount - 1) & IIf(dat.FilterText.Length > 0, " (Φίλτρο)", "")
            EdMode = dat.RsMode
            DisableButtonsOnAdd()
            rdAnswer1.Checked = True
            txtCorrect.Text = CStr(1)
            chkUsed.Checked = False
            cboSynodeytiko.SelectedIndex = 0
            cboLevels.SelectedIndex = -1
            cboCategories.SelectedIndex = -1
            cboCategories.Select()
        End If
        dat = Nothing
    End Sub

    ''' <summary>
    ''' The ID is read before saving. After an add the set is refreshed and rebound, then RsFind
    ''' returns to that ID so the new row is shown. Errors in that step are swallowed, but the
    ''' cursor is always restored.
    ''' </summary>
    Private Sub SaveQuestion()
        Dim IdQuestion As Long = CLng(txtIDQuestion.Text)
        '
        If Not ValidQuestion() Then Exit Sub
        '
        DatQuestions.RsUpdate()
        If EdMode = DataNavigator.DataNavigator.EnumRsMode.Add Then
            SetWaitCursor()
            DatQuestions.RsRefresh()
            Try
                BindQuestion()
                DatQuestions.RsFind("ID_Question", IdQuestion)
                ShowPosition(DatQuestions)
            Catch
            Finally
                SetDefaultCursor()
            End Try
        End If
        '
        EdMode = DatQuestions.RsMode
        EnableAllButtons()
    End Sub

    ''' <summary>
    ''' In Add mode the user is asked to cancel the insert. Yes cancels it, returns to CurrentPos
    ''' and undoes the ID increment. Otherwise the user is asked to delete the row. Answering No
    ''' changes nothing. Afterwards an empty set leaves only Add enabled, and a non-empty one
    ''' enables all buttons and records the mode.
    ''' </summary>
    Private Sub DeleteQuestion()
        Dim resp As Integer
        Dim Question As String
        '
        If EdMode = DataNavigator.DataNavigator.EnumRsMode.Add Then
            Question = "Θέλετε να ακυρώσετε την εισαγωγή;"
            resp = MsgBox(Question, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Ακύρωση εισαγωγής")
            If resp = MsgBoxResult.Yes Then
                DatQuestions.RsCancelUpdate()
                DatQuestions.RsGotoRecord(CInt(CurrentPos))
                MaxIDQuestion -= 1
            Else
                Exit Sub
            End If
        Else
            Question = "Θέλετε να διαγράψετε την εγγραφή;"
            resp = MsgBox(Question, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Διαγραφή εγγραφής")
            If resp = MsgBoxResult.Yes Then
                DatQuestions.RsDelete()
            Else
                Exit Sub
            End If
        End If
        If DatQuestions.RsEmpty() Then
            DisableAllButtons()
        Else
            EnableAllButtons()
            EdMode = DatQuestions.RsMode
        End If
        ShowPosition(DatQuestions)
    End Sub

    ''' <summary>
    ''' An empty set only shows a message. The dialog gets the category and level views. On OK the
    ''' old filter and current ID are kept. If the new filter matches nothing, the old filter and
    ''' the same question come back; otherwise the first match is shown. The dialog is disposed
    ''' whether or not it returned OK.
    ''' </summary>
    Private Sub FindQuestion()
        If DatQuestions.RsEmpty Then
            MsgBox("Δεν υπάρχουν ερωτήσεις προς Εύρεση", MsgBoxStyle.Information, "Αναζήτηση/Φιλτράρισμα ερωτήσεων")
            Exit Sub
        End If
        SetWaitCursor()
        Dim dlg As New frmFindQuestions(Me.DatCategories.objDataView, Me.DatLevels.objDataView)
        If dlg.ShowDialog(Me) = DialogResult.OK Then
            Dim FilterOld As String
            Dim IdQuestion As Long
            With DatQuestions
                FilterOld = .FilterText
                IdQuestion = CLng(.objDataView.Item(.RsPosition).Item("ID_Question"))
                .RsFilter(dlg.FilterRow)
                If .RsEmpty Then
                    MsgBox("Δεν βρέθηκε ερώτηση με αυτά τα κριτήρια αναζήτησης", MsgBoxStyle.Information, "Αναζήτηση/Φιλτράρισμα ερωτήσεων")
                    .RsFilter(FilterOld)
                    .RsFind("ID_Question", IdQuestion)
                Else
                    .RsMoveFirst()
                End If
                ' The button follows whichever filter is active at the end, including a restored
                ' old one.
                TbtnFilterOff.Visible = IIf(.FilterText.Length > 0, True, False)
                ShowPosition(DatQuestions)
            End With
        End If
        '
        dlg.Dispose()
    End Sub

    ''' <summary>
    ''' Clearing the filter with an empty string and then finding the saved ID keeps the same
    ''' question on screen in the full set. Any exception is swallowed.
    ''' </summary>
    Private Sub FilterOffQuestions()
        Try
            Dim IdQuestion As Long
            With DatQuestions
                IdQuestion = CLng(.objDataView.Item(.RsPosition).Item("ID_Question"))
                .RsFilter("")
                TbtnFilterOff.Visible = False
                .RsFind("ID_Question", IdQuestion)
                ShowPosition(DatQuestions)
            End With

        Catch
        End Try
    End Sub

    Private Sub RefreshQuestions()
        ' The current ID is kept so the same record can be reselected after the reload. With no
        ' record shown the box is empty and the ID is 0.
        Dim IdQuestion As Long = CLng(Val(txtIDQuestion.Text))
        ' The flag makes ValidQuestion pass while the reopen moves the navigator. FilterText is
        ' read after the reopen and, when non-empty, applied to the new view's RowFilter. Finally
        ' clears the flag and the cursor whether or not the reload failed.
        SetWaitCursor()
        Try
            _IsRefreshing = True
            With DatQuestions
                .Close()
                .Open(strConn, "Select * from Questions", CommandType.Text)
                If .FilterText.Length > 0 Then
                    .objDataView.RowFilter = .FilterText
                End If
                TbtnFilterOff.Visible = IIf(.FilterText.Length > 0, True, False)
            End With
            BindQuestion()
            If txtIDQuestion.Text.Length > 0 Then
                DatQuestions.RsFind("ID_Question", IdQuestion)
            End If
            ShowPosition(DatQuestions)
        Catch ex As Exception
            MsgBox("Πρόβλημα στην ανανέωση του σετ των ερωτήσεων" & ControlChars.NewLine & ControlChars.NewLine & ex.Message, MsgBoxStyle.Critical, "Ανανέωση ερωτήσεων")
        Finally
            _IsRefreshing = False
            SetDefaultCursor()
        End Try
    End Sub

    ''' <summary>
    ''' Bypassed during a refresh. A category and a level must be selected. A media path is optional
    ''' even when the kind is not None, but a non-empty path must exist as given or with strAppPath
    ''' prepended. Typos only fills the message. On failure the control at fault gets focus.
    ''' </summary>
    Private Function ValidQuestion() As Boolean
        If _IsRefreshing Then
            Return True
        End If
        '
        If cboCategories.SelectedIndex < 0 Then
            MsgBox("Δεν έχετε επιλέξει Κατηγορία", MsgBoxStyle.Information, "Αποθήκευση ερώτησης")
            cboCategories.Select()
            Return False
        End If
        If cboLevels.SelectedIndex < 0 Then
            MsgBox("Δεν έχετε επιλέξει Επίπεδο", MsgBoxStyle.Information, "Αποθήκευση ερώτησης")
            cboLevels.Select()
            Return False
        End If

        Dim strFilePath As String = txtFilePath.Text
        If _Synodeytiko <> SynodeytikoEnum.None AndAlso strFilePath.Length > 0 Then
            Dim Typos As String = ""
            Select Case _Synodeytiko
                Case SynodeytikoEnum.HasImage
                    Typos = "εικόνας"
                Case SynodeytikoEnum.HasSound
                    Typos = "ήχου"
                Case SynodeytikoEnum.HasVideo
                    Typos = "βίντεο"
            End Select
            If Not (System.IO.File.Exists(strFilePath) Or System.IO.File.Exists(strAppPath & strFilePath)) Then
                MsgBox("Δεν δώσατε σωστό Path για το αρχείο " & Typos & ". Ελέγξτε το path : " & txtFilePath.Text, MsgBoxStyle.Exclamation, "Αρχείο " & Typos)
                txtFilePath.Select()
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Empty-set state: navigation, Delete and Save are off, only Add is on, and TbrExtra is
    ''' disabled.
    ''' </summary>
    Private Sub DisableAllButtons()
        With DatQuestions
            .ButtonsNavigationEnable = False
            .SetButtonEnable(DataNavigator.DataNavigator.DataNavButtonsEnum.btnAdd, True)
            .SetButtonEnable(DataNavigator.DataNavigator.DataNavButtonsEnum.btnDelete, False)
            .SetButtonEnable(DataNavigator.DataNavigator.DataNavButtonsEnum.btnSave, False)
        End With
        TbrExtra.Enabled = False
    End Sub

    ''' <summary>
    ''' Add state: Add and navigation are off, while Delete (which cancels the insert) and Save stay
    ''' on; TbrExtra is disabled.
    ''' </summary>
    Private Sub DisableButtonsOnAdd()
        With DatQuestions
            .ButtonsNavigationEnable = False
            .SetButtonEnable(DataNavigator.DataNavigator.DataNavButtonsEnum.btnAdd, False)
            .SetButtonEnable(DataNavigator.DataNavigator.DataNavButtonsEnum.btnDelete, True)
            .SetButtonEnable(DataNavigator.DataNavigator.DataNavButtonsEnum.btnSave, True)
        End With
        TbrExtra.Enabled = False
    End Sub

    ''' <summary>
    ''' Normal state: every navigator button and TbrExtra are enabled.
    ''' </summary>
    Private Sub EnableAllButtons()
        With DatQuestions
            .ButtonsNavigationEnable = True
            .SetButtonEnable(DataNavigator.DataNavigator.DataNavButtonsEnum.btnAdd, True)
            .SetButtonEnable(DataNavigator.DataNavigator.DataNavButtonsEnum.btnDelete, True)
            .SetButtonEnable(DataNavigator.DataNavigator.DataNavButtonsEnum.btnSave, True)
        End With
        TbrExtra.Enabled = True
    End Sub

#Region " Boolean Format/Parse "
    ''' <summary>
    ''' DBNull becomes False, then any value not equal to True becomes False, so the check box only
    ''' gets True or False.
    ''' </summary>
    Private Sub chkUsed_FormatBool(ByVal sender As Object, ByVal e As ConvertEventArgs)
        If e.Value Is DBNull.Value Then e.Value = False
        If e.Value = True Then e.Value = True Else e.Value = False
    End Sub

    ''' <summary>
    ''' True and False pass through unchanged; values equal to neither are left as they are for the
    ''' column.
    ''' </summary>
    Private Sub chkUsed_ParseBool(ByVal sender As Object, ByVal e As ConvertEventArgs)
        Dim value As Object = e.Value
        If value = True Then
            e.Value = True
        ElseIf value = False Then
            e.Value = False
        End If
    End Sub
#End Region

#End Region

End Class
