Imports DataNavigator

Public Class DataNavigatorTests
    Implements IDisposable

    Private ReadOnly Db As New TestDatabase
    Private ReadOnly Host As New Form
    Private ReadOnly Nav As New DataNavigator.DataNavigator
    Private ReadOnly Box As New TextBox
    Private ReadOnly Errors As New List(Of String)

    Public Sub New()
        Host.Controls.AddRange({Nav, Box})
        Host.Show()
        AddHandler Nav.OnDataError, Sub(s, msg) Errors.Add(msg)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Nav.Close()
        Host.Dispose()
        Db.Dispose()
    End Sub

    Private Sub OpenCategories()
        Assert.True(Nav.Open(Db.ConnectionString, "Select * from Categories", CommandType.Text))
        Nav.BindData(Box, "Category")
    End Sub

    Private Sub Press(ByVal button As String)
        CType(Nav.Controls(button), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub TheButtonsMoveTheRowAndTheBoundControlFollows()
        OpenCategories()
        Dim completed As Integer = 0
        AddHandler Nav.OnMoveComplete, Sub(s) completed += 1
        Assert.Equal("Ιστορία", Box.Text)
        Press("btnNext")
        Assert.Equal(1, Nav.RsPosition)
        Assert.Equal("Γεωγραφία", Box.Text)
        Press("btnLast")
        Press("btnNext")
        Assert.Equal("Επιστήμη", Box.Text)
        Press("btnFirst")
        Press("btnPrevious")
        Assert.Equal("Ιστορία", Box.Text)
        Nav.RsGotoRecord(2)
        Assert.Equal(2, Nav.RsPosition)
        Assert.Equal(6, completed)
    End Sub

    <Fact>
    Public Sub OnMovingCanCancelTheMove()
        OpenCategories()
        Dim directions As New List(Of DataNavigator.DataNavigator.MovingDirectionEnum)
        AddHandler Nav.OnMoving, Sub(s, d, ByRef cancel)
                                     directions.Add(d)
                                     cancel = True
                                 End Sub
        Press("btnLast")
        Assert.Equal(0, Nav.RsPosition)
        Assert.Equal(DataNavigator.DataNavigator.MovingDirectionEnum.Last, Assert.Single(directions))
    End Sub

    <Fact>
    Public Sub AnAddedRowGetsTheNextKeyIsSavedAndFound()
        OpenCategories()
        Assert.True(Nav.RsAddNew())
        Assert.Equal(DataNavigator.DataNavigator.EnumRsMode.Add, Nav.RsMode)
        Assert.Equal(3, Nav.RsPosition)
        Box.Text = "Τέχνη"
        Assert.True(Nav.RsUpdate())
        Assert.Equal(DataNavigator.DataNavigator.EnumRsMode.Edit, Nav.RsMode)
        Assert.Equal("4|Τέχνη", Db.Scalar("select ID_Category || '|' || Category from Categories where ID_Category=4"))
        Nav.RsMoveFirst()
        Assert.Equal(3L, Nav.RsFind("Category", "Τέχ"))
        Assert.Equal("Τέχνη", Box.Text)
    End Sub

    <Fact>
    Public Sub AutoRowLeavesTheKeyToTheCaller()
        Nav.PrimaryKeyIncrementalType = DataNavigator.DataNavigator.PrimaryKeyIncrementalTypeEnum.IncrementalLongAutoRow
        OpenCategories()
        Nav.RsAddNew()
        Assert.Equal(DBNull.Value, Nav.objDataView(Nav.RsPosition)("ID_Category"))
    End Sub

    <Fact>
    Public Sub CancelUpdateDropsAnAdd()
        OpenCategories()
        Nav.RsAddNew()
        Assert.True(Nav.RsCancelUpdate())
        Assert.Equal(3, Nav.RsCount)
        Assert.Equal(DataNavigator.DataNavigator.EnumRsMode.Edit, Nav.RsMode)
        Assert.False(Nav.objDataView.Table.DataSet.HasChanges)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheCurrentRowFromTheFile()
        OpenCategories()
        Press("btnNext")
        Assert.True(Nav.RsDelete())
        Assert.Equal(2, Nav.RsCount)
        Assert.Equal("1,3", Db.Scalar("select group_concat(ID_Category) from Categories"))
    End Sub

    <Fact>
    Public Sub FilterCountsTheRowsLeft()
        Assert.True(Nav.Open(Db.ConnectionString, "Select * from Questions", CommandType.Text))
        Assert.True(Nav.RsFilter("Level_ID=2"))
        Assert.Equal(4, Nav.RsCount)
        Assert.Equal("Level_ID=2", Nav.FilterText)
        Assert.False(Nav.RsFilter("Level_ID=="))
        Assert.Single(Errors)
        Assert.Equal(12L, Nav.RsGetMaxValue("ID_Question"))
    End Sub

    <Fact>
    Public Sub AnEditIsSavedByMovingWithAutoUpdateAfterMove()
        Nav.AutoUpdateAfterMove = True
        OpenCategories()
        Box.Text = "Παγκόσμια Ιστορία"
        Press("btnNext")
        Assert.Equal("Παγκόσμια Ιστορία", Db.Scalar("select Category from Categories where ID_Category=1"))
    End Sub

    <Fact>
    Public Sub WithoutAutoUpdateAnEditStaysInTheDataSet()
        OpenCategories()
        Box.Text = "Παγκόσμια Ιστορία"
        Press("btnNext")
        Assert.Equal("Ιστορία", Db.Scalar("select Category from Categories where ID_Category=1"))
    End Sub

    <Fact>
    Public Sub AComboWithAValueMemberIsBoundByItsValueAndRebindingReplacesTheBinding()
        Dim combo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Host.Controls.Add(combo)
        Dim levels As New DataNavigator.DataNavigator
        Host.Controls.Add(levels)
        levels.Open(Db.ConnectionString, "Select * from Levels", CommandType.Text)
        combo.DataSource = levels.objDataView
        combo.DisplayMember = "Level_Descr"
        combo.ValueMember = "ID_Level"
        Nav.Open(Db.ConnectionString, "Select * from Questions", CommandType.Text)
        Nav.BindData(combo, "Level_ID")
        Nav.BindData(combo, "Level_ID")
        Assert.Single(combo.DataBindings)
        Nav.RsGotoRecord(2)
        Assert.Equal("Μέτριο", combo.Text)
    End Sub

    <Fact>
    Public Sub WithAutoSizeTheBarKeepsItsHeightAndTheButtonsFitIt()
        Nav.Size = New Size(337, 25)
        Nav.AutoSize = True
        Nav.ShowDeleteButton = False
        Host.PerformLayout()
        Application.DoEvents()
        Assert.Equal(25, Nav.Height)
        Assert.Equal(New Rectangle(25, 0, 25, 25), Nav.Controls("btnPrevious").Bounds)
        Assert.Equal(Nav.Controls("btnSave").Left, Nav.Controls("btnAdd").Right)
    End Sub

    <Fact>
    Public Sub TheButtonsOnlyTellTheFormAndCanBeSwitchedOff()
        OpenCategories()
        Dim told As New List(Of String)
        AddHandler Nav.OnButtonAddClick, Sub(s) told.Add("add")
        AddHandler Nav.OnButtonDeleteClick, Sub(s) told.Add("delete")
        AddHandler Nav.OnButtonSaveClick, Sub(s) told.Add("save")
        Press("btnAdd")
        Press("btnDelete")
        Press("btnSave")
        Assert.Equal({"add", "delete", "save"}, told)
        Assert.Equal(3, Nav.RsCount)
        Nav.ButtonsNavigationEnable = False
        Nav.SetButtonEnable(DataNavigator.DataNavigator.DataNavButtonsEnum.btnSave, False)
        Assert.False(Nav.Controls("btnNext").Enabled)
        Assert.False(Nav.Controls("btnSave").Enabled)
        Assert.True(Nav.Controls("btnAdd").Enabled)
    End Sub
End Class
