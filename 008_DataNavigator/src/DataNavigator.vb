Imports System.ComponentModel

''' <summary>
''' A navigation bar over one query: first, previous, next and last buttons around a caption, and
''' Add, Delete and Save buttons that only tell the form. The data work is done by a
''' clsDataManager; the current row is the position of the form's bound controls over objDataView.
''' </summary>
<DefaultEvent("OnMoveComplete")> _
Public Class DataNavigator
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' RsMode is Add from a successful RsAddNew until RsUpdate succeeds, RsCancelUpdate runs, or
    ''' Open or Close is called; otherwise it is Edit.
    ''' </summary>
    Public Enum EnumRsMode
        Edit
        Add
    End Enum

    ''' <summary>
    ''' The direction is passed to OnMoving. RsGotoRecord and RsFind move as GotoRecord, and
    ''' RsMoveFirst moves as First.
    ''' </summary>
    Public Enum MovingDirectionEnum
        First
        Previous
        [Next]
        Last
        GotoRecord
    End Enum

    ''' <summary>
    ''' These values index _Buttons in SetButtonEnable, so their order must match that array and the
    ''' texts and tips in New.
    ''' </summary>
    Public Enum DataNavButtonsEnum
        btnFirst
        btnPrevious
        btnNext
        btnLast
        btnAdd
        btnDelete
        btnSave
    End Enum

    ''' <summary>
    ''' The same values as clsDataManager.FindTypeForStringEnum, which does the matching.
    ''' </summary>
    Public Enum FindTypeForStringEnum As Integer
        Equal = 1
        LikeStartOrEqual = 2
        LikeEndOrEqual = 3
        LikeContains = 4
    End Enum

    ''' <summary>
    ''' IncrementalLong: a new row gets the largest value of the key (the first column) plus one.
    ''' IncrementalLongAutoRow: the key is left to the caller.
    ''' </summary>
    Public Enum PrimaryKeyIncrementalTypeEnum
        IncrementalLong
        IncrementalLongAutoRow
    End Enum

    ''' <summary>
    ''' SameAsControlSize: the buttons are square and, with the caption, as high as the control.
    ''' </summary>
    Public Enum AutoSizeModeEnum
        None
        SameAsControlSize
    End Enum

    Public Event OnDataError(ByVal sender As Object, ByVal err As String)
    ''' <summary>
    ''' CancelMove is ByRef. A handler that sets it to True stops the move before any automatic save
    ''' or change of position.
    ''' </summary>
    Public Event OnMoving(ByVal sender As Object, ByVal Direction As MovingDirectionEnum, ByRef CancelMove As Boolean)
    Public Event OnMoveComplete(ByVal sender As Object)
    Public Event OnButtonAddClick(ByVal sender As Object)
    Public Event OnButtonDeleteClick(ByVal sender As Object)
    Public Event OnButtonSaveClick(ByVal sender As Object)

    ''' <summary>
    ''' _Data holds the query's table and view; the Rs members and the Allow and Find properties
    ''' pass through to it.
    ''' </summary>
    Private WithEvents _Data As New clsDataManager.clsDataManager
    Private WithEvents btnFirst As New Button
    Private WithEvents btnPrevious As New Button
    Private WithEvents btnNext As New Button
    Private WithEvents btnLast As New Button
    Private WithEvents btnAdd As New Button
    Private WithEvents btnDelete As New Button
    Private WithEvents btnSave As New Button
    ''' <summary>
    ''' The buttons in the order of DataNavButtonsEnum.
    ''' </summary>
    Private ReadOnly _Buttons() As Button = {btnFirst, btnPrevious, btnNext, btnLast, btnAdd, btnDelete, btnSave}
    ''' <summary>
    ''' OnLayout places the caption label between the Previous and Next buttons.
    ''' </summary>
    Private lblCaption As New Label
    Private _ToolTip As New ToolTip
    Private _RsMode As EnumRsMode = EnumRsMode.Edit
    Private _AutoUpdateAfterMove As Boolean = False
    Private _RefreshAfterInsert As Boolean = False
    Private _CaptionWidth As Integer = 100
    Private _PrimaryKeyIncrementalType As PrimaryKeyIncrementalTypeEnum = PrimaryKeyIncrementalTypeEnum.IncrementalLong
    Private _AutoSizeMode As AutoSizeModeEnum = AutoSizeModeEnum.SameAsControlSize
    Private _ShowAddButton As Boolean = True
    Private _ShowDeleteButton As Boolean = True
    Private _ShowSaveButton As Boolean = True
    ''' <summary>
    ''' _RowWidth is set by OnLayout and read by GetPreferredSize.
    ''' </summary>
    Private _RowWidth As Integer

    Public Sub New()
        MyBase.New()
        ' texts and tips are indexed like _Buttons, so entry i belongs to the button of
        ' DataNavButtonsEnum value i.
        Dim texts() As String = {"|<", "<", ">", ">|", "+", "-", "✓"}
        Dim tips() As String = {"Πρώτη", "Προηγούμενη", "Επόμενη", "Τελευταία", "Προσθήκη", "Διαγραφή", "Αποθήκευση"}
        For i As Integer = 0 To _Buttons.Length - 1
            _Buttons(i).Text = texts(i)
            ' Each button is named after its enum member; for example, index 4 gives "btnAdd".
            _Buttons(i).Name = CType(i, DataNavButtonsEnum).ToString()
            ' With TabStop off, Tab moves through the form's bound fields and skips these buttons.
            _Buttons(i).TabStop = False
            _ToolTip.SetToolTip(_Buttons(i), tips(i))
        Next
        lblCaption.TextAlign = ContentAlignment.MiddleCenter
        lblCaption.BorderStyle = BorderStyle.FixedSingle
        lblCaption.BackColor = Color.White
        Controls.AddRange(_Buttons)
        Controls.Add(lblCaption)
        ' Tooltips start inactive, which is what ShowButtonToolTips then reports.
        _ToolTip.Active = False
        ' At height 25 with SameAsControlSize and every button shown, OnLayout fills 7 × 25 + 100
        ' = 275 of the 337 pixels.
        Size = New Size(337, 25)
    End Sub

#Region " Properties "

    <Category("Data")> _
    Public Property AllowAdd() As Boolean
        Get
            ' The Allow properties keep no copy of their own; they read and write _Data directly.
            Return _Data.AllowAdd
        End Get
        Set(ByVal Value As Boolean)
            _Data.AllowAdd = Value
        End Set
    End Property

    <Category("Data")> _
    Public Property AllowEdit() As Boolean
        Get
            Return _Data.AllowEdit
        End Get
        Set(ByVal Value As Boolean)
            _Data.AllowEdit = Value
        End Set
    End Property

    <Category("Data")> _
    Public Property AllowDelete() As Boolean
        Get
            Return _Data.AllowDelete
        End Get
        Set(ByVal Value As Boolean)
            _Data.AllowDelete = Value
        End Set
    End Property

    <Category("Data"), Description("Αποθήκευση των αλλαγών της εγγραφής όταν μετακινηθούμε σε άλλη")> _
    Public Property AutoUpdateAfterMove() As Boolean
        Get
            Return _AutoUpdateAfterMove
        End Get
        Set(ByVal Value As Boolean)
            _AutoUpdateAfterMove = Value
        End Set
    End Property

    <Category("Data"), Description("Ανανέωση των εγγραφών μετά την αποθήκευση μιας εισαγωγής")> _
    Public Property RefreshAfterInsert() As Boolean
        Get
            Return _RefreshAfterInsert
        End Get
        Set(ByVal Value As Boolean)
            _RefreshAfterInsert = Value
        End Set
    End Property

    <Category("Data")> _
    Public Property FindTypeForString() As FindTypeForStringEnum
        Get
            ' The two FindTypeForString enums are cast by number, so a member added to one needs
            ' the same value in the other.
            Return CType(_Data.FindTypeForString, FindTypeForStringEnum)
        End Get
        Set(ByVal Value As FindTypeForStringEnum)
            _Data.FindTypeForString = CType(Value, clsDataManager.clsDataManager.FindTypeForStringEnum)
        End Set
    End Property

    <Category("Data")> _
    Public Property MatchCaseForString() As Boolean
        Get
            Return _Data.MatchCaseForString
        End Get
        Set(ByVal Value As Boolean)
            _Data.MatchCaseForString = Value
        End Set
    End Property

    <Category("Data")> _
    Public Property PrimaryKeyIncrementalType() As PrimaryKeyIncrementalTypeEnum
        Get
            Return _PrimaryKeyIncrementalType
        End Get
        Set(ByVal Value As PrimaryKeyIncrementalTypeEnum)
            _PrimaryKeyIncrementalType = Value
        End Set
    End Property

    <Category("Layout")> _
    Public Shadows Property AutoSizeMode() As AutoSizeModeEnum
        Get
            Return _AutoSizeMode
        End Get
        Set(ByVal Value As AutoSizeModeEnum)
            _AutoSizeMode = Value
            ' PerformLayout re-runs OnLayout so the button sizes follow the new mode.
            PerformLayout()
        End Set
    End Property

    <Category("Appearance")> _
    Public Property Caption() As String
        Get
            Return lblCaption.Text
        End Get
        Set(ByVal Value As String)
            lblCaption.Text = Value
        End Set
    End Property

    <Category("Appearance")> _
    Public Property CaptionWidth() As Integer
        Get
            Return _CaptionWidth
        End Get
        Set(ByVal Value As Integer)
            _CaptionWidth = Value
            PerformLayout()
        End Set
    End Property

    <Category("Appearance")> _
    Public Property BackColorCaption() As Color
        Get
            Return lblCaption.BackColor
        End Get
        Set(ByVal Value As Color)
            lblCaption.BackColor = Value
        End Set
    End Property

    <Category("Appearance")> _
    Public Property ShowAddButton() As Boolean
        Get
            Return _ShowAddButton
        End Get
        Set(ByVal Value As Boolean)
            _ShowAddButton = Value
            ' OnLayout also skips a hidden button through its _Show flag, so the row closes up
            ' instead of leaving a gap.
            btnAdd.Visible = Value
            PerformLayout()
        End Set
    End Property

    <Category("Appearance")> _
    Public Property ShowDeleteButton() As Boolean
        Get
            Return _ShowDeleteButton
        End Get
        Set(ByVal Value As Boolean)
            _ShowDeleteButton = Value
            btnDelete.Visible = Value
            PerformLayout()
        End Set
    End Property

    <Category("Appearance")> _
    Public Property ShowSaveButton() As Boolean
        Get
            Return _ShowSaveButton
        End Get
        Set(ByVal Value As Boolean)
            _ShowSaveButton = Value
            btnSave.Visible = Value
            PerformLayout()
        End Set
    End Property

    <Category("Appearance")> _
    Public Property ShowButtonToolTips() As Boolean
        Get
            Return _ToolTip.Active
        End Get
        Set(ByVal Value As Boolean)
            _ToolTip.Active = Value
        End Set
    End Property

    <Category("Behavior")> _
    Public Property ButtonsNavigationEnable() As Boolean
        Get
            ' The getter reports btnFirst alone; the setter sets all four move buttons alike.
            Return btnFirst.Enabled
        End Get
        Set(ByVal Value As Boolean)
            btnFirst.Enabled = Value
            btnPrevious.Enabled = Value
            btnNext.Enabled = Value
            btnLast.Enabled = Value
        End Set
    End Property

    <Browsable(False)> _
    Public ReadOnly Property RsMode() As EnumRsMode
        Get
            Return _RsMode
        End Get
    End Property

    ''' <summary>
    ''' The zero-based current row of objDataView, -1 when there is none.
    ''' </summary>
    <Browsable(False)> _
    Public ReadOnly Property RsPosition() As Integer
        Get
            Dim cm As CurrencyManager = Manager
            ' With no view there is no current row, which is reported as -1.
            If cm Is Nothing Then Return -1
            Return cm.Position
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property objDataView() As DataView
        Get
            Return _Data.objDataView
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property FilterText() As String
        Get
            Return _Data.FilterText
        End Get
    End Property

    ''' <summary>
    ''' The form's binding manager of objDataView, which every control bound through BindData
    ''' follows.
    ''' </summary>
    Private ReadOnly Property Manager() As CurrencyManager
        Get
            ' Before Open there is no view, so Manager is Nothing and the move and edit methods
            ' skip their CurrencyManager steps.
            If _Data.objDataView Is Nothing Then Return Nothing
            Dim frm As Form = FindForm()
            ' On a form, the form's BindingContext is used, which is the one its bound controls
            ' share. A navigator not yet on a form falls back to its own.
            Dim context As BindingContext = If(frm Is Nothing, BindingContext, frm.BindingContext)
            ' BindingContext gives back the same manager for the same data source each time, so
            ' every call here sees the same position.
            Return CType(context(_Data.objDataView), CurrencyManager)
        End Get
    End Property

#End Region

#Region " Data "

    Public Function Open(ByVal strConnectionString As String, ByVal strSelectCommand As String, ByVal CommandType As CommandType) As Boolean
        ' The mode is reset before opening, so an Add left over from the earlier query does not
        ' carry over.
        _RsMode = EnumRsMode.Edit
        If Not _Data.Open(strConnectionString, strSelectCommand, CommandType) Then Return False
        ' RsMoveFirst goes through MoveTo, so OnMoving and OnMoveComplete fire once right after
        ' opening.
        RsMoveFirst()
        Return True
    End Function

    Public Function Close() As Boolean
        _RsMode = EnumRsMode.Edit
        Return _Data.Close()
    End Function

    ''' <summary>
    ''' Binds the control's usual property (Text, or SelectedValue for a ComboBox with a
    ''' ValueMember) to the field, in place of an earlier binding of that property.
    ''' </summary>
    Public Sub BindData(ByVal ctrl As Control, ByVal FieldName As String)
        Dim PropertyName As String = "Text"
        ' A ComboBox with a ValueMember binds SelectedValue, so the field receives the item's
        ' value rather than its shown text.
        If TypeOf ctrl Is ComboBox AndAlso CType(ctrl, ComboBox).ValueMember.Length > 0 Then
            PropertyName = "SelectedValue"
        End If
        ' The binding uses objDataView, the same object Manager looks up, so the control follows
        ' every move made here.
        BindData(ctrl, New Binding(PropertyName, _Data.objDataView, FieldName))
    End Sub

    Public Sub BindData(ByVal ctrl As Control, ByVal bind As Binding)
        ' DataBindings returns Nothing when the property has no binding. Removing an existing one
        ' first avoids the exception from binding one property twice.
        Dim OldBinding As Binding = ctrl.DataBindings(bind.PropertyName)
        If Not OldBinding Is Nothing Then ctrl.DataBindings.Remove(OldBinding)
        ctrl.DataBindings.Add(bind)
    End Sub

    Public Function RsCount() As Integer
        Return _Data.RsCount
    End Function

    Public Function RsEmpty() As Boolean
        Return _Data.RsEmpty
    End Function

    Public Function RsGetMaxValue(ByVal FieldName As String) As Long
        Return _Data.RsGetMaxValue(FieldName)
    End Function

    ''' <summary>
    ''' Under Mono the form's binding manager keeps its position when the view shrinks, so it is put
    ''' on the first row before the filter, which ends the edit of the row left as a move does.
    ''' </summary>
    Public Function RsFilter(ByVal strFilter As String) As Boolean
        Dim cm As CurrencyManager = Manager
        ' Only the form's manager is touched here; _Data then applies the filter to the view
        ' itself.
        If Not cm Is Nothing AndAlso cm.Count > 0 Then cm.Position = 0
        Return _Data.RsFilter(strFilter)
    End Function

    ''' <summary>
    ''' Moves to the first row whose field matches the value, and returns its position or -1.
    ''' </summary>
    Public Function RsFind(ByVal FieldName As String, ByVal Value As Object) As Long
        Dim pos As Long = _Data.RsFind(FieldName, Value)
        ' A found row is reached through RsGotoRecord, so OnMoving, AutoUpdateAfterMove and
        ' OnMoveComplete apply just as for a button move. Nothing moves on -1.
        If pos >= 0 Then RsGotoRecord(CInt(pos))
        Return pos
    End Function

    Public Sub RsRefresh()
        _Data.RsRefresh()
        Dim cm As CurrencyManager = Manager
        ' The manager is refreshed so the bound controls re-read the current row after _Data
        ' reloads.
        If Not cm Is Nothing Then cm.Refresh()
    End Sub

    ''' <summary>
    ''' Adds a row and makes it current. With IncrementalLong its key, the first column, is one
    ''' past the largest.
    ''' </summary>
    Public Function RsAddNew() As Boolean
        Try
            Dim NewKey As Long = 0
            If _PrimaryKeyIncrementalType = PrimaryKeyIncrementalTypeEnum.IncrementalLong Then
                ' The key is worked out before AddNew, so the new empty row is not counted. For
                ' example, keys 1, 2 and 5 give 6.
                NewKey = _Data.RsGetMaxValue(_Data.objDataView.Table.Columns(0).ColumnName) + 1
            End If
            Dim cm As CurrencyManager = Manager
            ' When there is no view or manager this throws, and the Catch turns it into
            ' OnDataError and a False result.
            cm.AddNew()
            If _PrimaryKeyIncrementalType = PrimaryKeyIncrementalTypeEnum.IncrementalLong Then
                ' The key goes into column 0 of the new row. The Refresh makes a control bound to
                ' that column show it at once.
                CType(cm.Current, DataRowView).Item(0) = NewKey
                cm.Refresh()
            End If
            ' The mode changes only after every step has succeeded, so a failed add leaves the
            ' navigator in Edit.
            _RsMode = EnumRsMode.Add
            Return True
        Catch e As Exception
            RaiseEvent OnDataError(Me, "Δεν μπορώ να εισάγω νέα εγγραφή" & vbCrLf & vbCrLf & e.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Ends the edit of the current row and saves every change to the database.
    ''' </summary>
    Public Function RsUpdate() As Boolean
        Dim cm As CurrencyManager = Manager
        Try
            If Not cm Is Nothing AndAlso cm.Position >= 0 Then
                For Each bind As Binding In cm.Bindings
                    ' WriteValue pushes each bound control's current value into the row, even one
                    ' the user is still typing in that has not been validated yet.
                    bind.WriteValue()
                Next
                ' EndCurrentEdit commits the row's edit, including a row from AddNew, into the
                ' table before _Data saves it.
                cm.EndCurrentEdit()
            End If
        Catch e As Exception
            RaiseEvent OnDataError(Me, "Δεν μπορώ να ολοκληρώσω τις αλλαγές της εγγραφής" & vbCrLf & vbCrLf & e.Message)
            Return False
        End Try
        Dim WasAdd As Boolean = (_RsMode = EnumRsMode.Add)
        ' The reload after saving runs only for an insert with RefreshAfterInsert on. A failed
        ' save returns before the mode is reset, so an add stays in Add and can be saved again.
        If Not _Data.RsUpdate(WasAdd And _RefreshAfterInsert) Then Return False
        _RsMode = EnumRsMode.Edit
        Return True
    End Function

    ''' <summary>
    ''' Drops a pending add or the edits of the rows not yet saved.
    ''' </summary>
    Public Function RsCancelUpdate() As Boolean
        Dim cm As CurrencyManager = Manager
        ' The current edit is cancelled first, which drops a row started by AddNew from the view;
        ' then _Data cancels its own unsaved changes.
        If Not cm Is Nothing Then cm.CancelCurrentEdit()
        _RsMode = EnumRsMode.Edit
        Dim ok As Boolean = _Data.RsCancelUpdate()
        ' The refresh makes the bound controls show the values put back by the cancel.
        If Not cm Is Nothing Then cm.Refresh()
        Return ok
    End Function

    ''' <summary>
    ''' Removes the current row and saves that to the database.
    ''' </summary>
    Public Function RsDelete() As Boolean
        ' With no current row there is nothing to delete, and -1 is never passed to _Data.
        If RsPosition < 0 Then Return False
        If Not _Data.RsDeleteRow(RsPosition) Then Return False
        ' Unlike edits, a delete is saved at once, with no separate call to RsUpdate.
        Dim ok As Boolean = _Data.RsUpdate()
        ' OnMoveComplete is raised whether or not the save worked, so handlers can show the new
        ' position and count.
        RaiseEvent OnMoveComplete(Me)
        Return ok
    End Function

#End Region

#Region " Moving "

    Public Sub RsMoveFirst()
        MoveTo(MovingDirectionEnum.First, 0)
    End Sub

    Public Sub RsGotoRecord(ByVal Position As Integer)
        MoveTo(MovingDirectionEnum.GotoRecord, Position)
    End Sub

    ''' <summary>
    ''' Asks OnMoving first, saves the row left when AutoUpdateAfterMove is on, then moves.
    ''' </summary>
    Private Sub MoveTo(ByVal Direction As MovingDirectionEnum, ByVal Position As Integer)
        Dim CancelMove As Boolean = False
        ' The handler runs before anything changes; cancelling skips the save, the move and
        ' OnMoveComplete.
        RaiseEvent OnMoving(Me, Direction, CancelMove)
        If CancelMove Then Exit Sub
        ' The automatic save runs only in Edit, so an unsaved new row is never saved by a move.
        If _AutoUpdateAfterMove AndAlso _RsMode = EnumRsMode.Edit Then RsUpdate()
        Dim cm As CurrencyManager = Manager
        ' On an empty view the position is left alone, but OnMoveComplete is still raised.
        If Not cm Is Nothing AndAlso cm.Count > 0 Then
            ' The target is clamped to the rows present. With 5 rows and the current row at 4,
            ' Next asks for 5 and stays at 4; Previous at 0 asks for -1 and stays at 0.
            cm.Position = Math.Max(0, Math.Min(Position, cm.Count - 1))
        End If
        RaiseEvent OnMoveComplete(Me)
    End Sub

    Private Sub btnMove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFirst.Click, btnPrevious.Click, btnNext.Click, btnLast.Click
        If sender Is btnFirst Then
            MoveTo(MovingDirectionEnum.First, 0)
        ElseIf sender Is btnPrevious Then
            MoveTo(MovingDirectionEnum.Previous, RsPosition - 1)
        ElseIf sender Is btnNext Then
            MoveTo(MovingDirectionEnum.Next, RsPosition + 1)
        Else
            ' Last asks for RsCount - 1, which is -1 on an empty view; the count check in MoveTo
            ' then skips the move.
            MoveTo(MovingDirectionEnum.Last, RsCount() - 1)
        End If
    End Sub

#End Region

#Region " Buttons "

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        ' The Add, Delete and Save buttons only raise events; the form decides whether to call
        ' RsAddNew, RsDelete or RsUpdate.
        RaiseEvent OnButtonAddClick(Me)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        RaiseEvent OnButtonDeleteClick(Me)
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        RaiseEvent OnButtonSaveClick(Me)
    End Sub

    Public Sub SetButtonEnable(ByVal Button As DataNavButtonsEnum, ByVal Enable As Boolean)
        ' The enum value is used directly as the index into _Buttons.
        _Buttons(Button).Enabled = Enable
    End Sub

    Private Sub _Data_OnDataError(ByVal ErrorMsg As String) Handles _Data.OnDataError
        ' _Data's error is raised again with this navigator as the sender, so one handler can
        ' serve several navigators.
        RaiseEvent OnDataError(Me, ErrorMsg)
    End Sub

    ''' <summary>
    ''' The move buttons, the caption and the shown data buttons in a row.
    ''' </summary>
    Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
        MyBase.OnLayout(e)
        ' Each button is a square of this side: the client height with SameAsControlSize,
        ' otherwise a fixed 25.
        Dim side As Integer = If(_AutoSizeMode = AutoSizeModeEnum.SameAsControlSize, ClientSize.Height, 25)
        Dim x As Integer = 0
        ' The layout order differs from _Buttons, because the caption goes between Previous and
        ' Next.
        Dim ctrls() As Control = {btnFirst, btnPrevious, lblCaption, btnNext, btnLast, btnAdd, btnDelete, btnSave}
        Dim shown() As Boolean = {True, True, True, True, True, _ShowAddButton, _ShowDeleteButton, _ShowSaveButton}
        For i As Integer = 0 To ctrls.Length - 1
            If shown(i) Then
                ' With side 25, a caption width of 100 and all buttons shown, x ends at 25 + 25 +
                ' 100 + 25 + 25 + 25 + 25 + 25 = 275.
                Dim w As Integer = If(ctrls(i) Is lblCaption, _CaptionWidth, side)
                ctrls(i).SetBounds(x, 0, w, side)
                x += w
            End If
        Next
        ' The row's total width is kept for GetPreferredSize.
        _RowWidth = x
    End Sub

    ''' <summary>
    ''' With AutoSize on, the control fits its row of buttons and keeps its height.
    ''' </summary>
    Public Overrides Function GetPreferredSize(ByVal proposedSize As Size) As Size
        ' proposedSize is ignored. The width comes from the last layout and the height is the
        ' control's current one.
        Return New Size(_RowWidth, Height)
    End Function

#End Region

End Class
