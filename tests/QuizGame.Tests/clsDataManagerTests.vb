Imports clsDataManager

Public Class clsDataManagerTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh database, so row counts and IDs match the test data.
    ''' </summary>
    Private ReadOnly Db As New TestDatabase
    Private ReadOnly Dm As New clsDataManager.clsDataManager
    ''' <summary>
    ''' Every message raised through OnDataError is collected here.
    ''' </summary>
    Private ReadOnly Errors As New List(Of String)

    Public Sub New()
        AddHandler Dm.OnDataError, Sub(msg) Errors.Add(msg)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Dm is closed first so the folder can be deleted.
        Dm.Close()
        Db.Dispose()
    End Sub

    <Fact>
    Public Sub OpenCountAndClose()
        ' The test data holds twelve questions.
        Assert.True(Dm.Open(Db.ConnectionString, "Select * from Questions", CommandType.Text))
        Assert.Equal(12, Dm.RsCount)
        Assert.False(Dm.RsEmpty)
        Assert.True(Dm.Close())
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub AddEditDeleteAreWrittenByRsUpdate()
        Dm.Open(Db.ConnectionString, "Select * from Categories", CommandType.Text)
        ' EndEdit adds the new row to the data. Nothing reaches the file until RsUpdate writes the
        ' adds, edits and deletes together.
        With Dm.RsAddNewRow()
            .Item("ID_Category") = 4
            .Item("Category") = "Τέχνη"
            .EndEdit()
        End With
        Dm.RsGetRow(0).Item("Category") = "Αρχαία Ιστορία"
        ' Position 1 is Geography, so only the renamed history row, science and the new art row
        ' remain.
        Assert.True(Dm.RsDeleteRow(1))
        Assert.True(Dm.RsUpdate())
        Assert.Equal("Αρχαία Ιστορία|Επιστήμη|Τέχνη", Db.Scalar("select group_concat(Category, '|') from (select Category from Categories order by ID_Category)"))
        Assert.False(Dm.HasChanges)
    End Sub

    <Fact>
    Public Sub RsUpdateWithRefreshRereadsTheNumberedRow()
        Dm.Open(Db.ConnectionString, "Select * from High_Scores", CommandType.Text)
        With Dm.RsAddNewRow()
            .Item("PlayerName") = "Νίκος"
            ' The database assigns ID_HighScore. RsUpdate(True) reads the row back, so it gets ID
            ' 1 and Points comes back as the number 30 although a string was assigned.
            .Item("Points") = "30"
            .EndEdit()
        End With
        Assert.True(Dm.RsUpdate(True))
        Assert.Equal(1, Dm.RsCount)
        Assert.Equal(1L, Dm.RsGetRow(0).Item("ID_HighScore"))
        Assert.Equal(30L, Dm.RsGetRow(0).Item("Points"))
    End Sub

    <Fact>
    Public Sub RsCancelUpdateDropsPendingChanges()
        Dm.Open(Db.ConnectionString, "Select * from Levels", CommandType.Text)
        Dm.RsGetRow(0).Item("Level_Points") = 99
        Dm.RsDeleteRow(2)
        ' Both the edit and the delete are undone, so the three levels and their original points
        ' are back.
        Assert.True(Dm.RsCancelUpdate())
        Assert.Equal(3, Dm.RsCount)
        Assert.Equal(10L, Dm.RsGetRow(0).Item("Level_Points"))
        Assert.Equal(3L, Dm.RsGetRow(2).Item("ID_Level"))
    End Sub

    <Fact>
    Public Sub RsRefreshRereadsChangesMadeElsewhere()
        Dm.Open(Db.ConnectionString, "Select * from Categories", CommandType.Text)
        ' The insert runs on its own connection. The open data still shows three rows until
        ' RsRefresh reads the table again.
        Assert.Equal(1, Dm.ExecuteCommand("insert into Categories values (4, 'Τέχνη')", Db.ConnectionString))
        Assert.Equal(3, Dm.RsCount)
        Dm.RsRefresh()
        Assert.Equal(4, Dm.RsCount)
    End Sub

    <Fact>
    Public Sub SortFilterAndFilterText()
        Dm.Open(Db.ConnectionString, "Select * from Questions", CommandType.Text)
        ' SortText joins the sort fields with commas. With the highest category first, question 9
        ' leads.
        Assert.True(Dm.RsSort("Category_ID DESC", "ID_Question"))
        Assert.Equal("Category_ID DESC,ID_Question", Dm.SortText)
        Assert.Equal(9L, Dm.RsGetRow(0).Item("ID_Question"))
        ' The filter uses DataView expression syntax. An empty string clears it, and all twelve
        ' rows are back.
        Assert.True(Dm.RsFilter("Category_ID=2 AND Level_ID=1 AND Used=False"))
        Assert.Equal(2, Dm.RsCount)
        Assert.Equal("Category_ID=2 AND Level_ID=1 AND Used=False", Dm.FilterText)
        Assert.True(Dm.RsFilter(""))
        Assert.Equal(12, Dm.RsCount)
    End Sub

    <Fact>
    Public Sub RsFindMatchesEachFindTypeWithAndWithoutCase()
        Dm.Open(Db.ConnectionString, "Select * from Categories", CommandType.Text)
        ' RsFind returns a zero-based position, or -1 when nothing matches. Equal needs the whole
        ' value, and matching is case-sensitive until MatchCaseForString is False.
        Dm.FindTypeForString = clsDataManager.clsDataManager.FindTypeForStringEnum.Equal
        Assert.Equal(1L, Dm.RsFind("Category", "Γεωγραφία"))
        Assert.Equal(-1L, Dm.RsFind("Category", "Γεω"))
        Dm.FindTypeForString = clsDataManager.clsDataManager.FindTypeForStringEnum.StartsWith
        Assert.Equal(1L, Dm.RsFind("Category", "Γεω"))
        Assert.Equal(-1L, Dm.RsFind("Category", "γεω"))
        Dm.MatchCaseForString = False
        Assert.Equal(1L, Dm.RsFind("Category", "γεω"))
        Dm.FindTypeForString = clsDataManager.clsDataManager.FindTypeForStringEnum.EndsWith
        ' "ΣΤΉΜΗ" matches the ending of Επιστήμη, at position 2, only because case is now ignored.
        Assert.Equal(2L, Dm.RsFind("Category", "ΣΤΉΜΗ"))
        Dm.FindTypeForString = clsDataManager.clsDataManager.FindTypeForStringEnum.Contains
        ' "τορ" is found inside Ιστορία, at position 0.
        Assert.Equal(0L, Dm.RsFind("Category", "τορ"))
        ' A non-string field is compared with plain equality, and fields combine with And.
        Assert.Equal(2L, Dm.RsFind("ID_Category", 3L, "Category", "επι"))
        ' ID 2 is Geography, which does not contain "επι", so the combined search fails.
        Assert.Equal(-1L, Dm.RsFind("ID_Category", 2L, "Category", "επι"))
    End Sub

    <Fact>
    Public Sub RsFindCountsPositionsInTheFilteredView()
        Dm.Open(Db.ConnectionString, "Select * from Questions", CommandType.Text)
        ' Only category 3 remains visible. Question 10 is at position 1 of that view, and question
        ' 1 is not in it.
        Dm.RsFilter("Category_ID=3")
        Assert.Equal(1L, Dm.RsFind("ID_Question", 10L))
        Assert.Equal(-1L, Dm.RsFind("ID_Question", 1L))
    End Sub

    <Fact>
    Public Sub MaxValueAndDuplicatesScanTheWholeTable()
        Dm.Open(Db.ConnectionString, "Select * from Questions", CommandType.Text)
        Dm.RsFilter("Category_ID=1")
        ' The filter keeps only category 1, yet the maximum is 12, taken over every row.
        Assert.Equal(12L, Dm.RsGetMaxValue("ID_Question"))
        Dim dups() As Object = Dm.RsFindDuplicates("Filepath")
        Assert.Equal(New Object() {"Media/Image1.png", "Media/Video1.mpg", "Media/Sound1.wav"}, dups)
        ' Nothing is returned when no value repeats.
        Assert.Null(Dm.RsFindDuplicates("ID_Question"))
    End Sub

    <Fact>
    Public Sub ExecuteCommandScalarAndReaderOnBothConnections()
        ' When given a connection string, these calls open their own connection; three questions
        ' match the update.
        Assert.Equal(3, Dm.ExecuteCommand("update Questions set Used=1 where Category_ID=1 and Level_ID<3", Db.ConnectionString))
        Assert.Equal(3L, Dm.ExecuteScalar("select count(*) from Questions where Used=1", Db.ConnectionString))
        Dim reader = Dm.ExecuteReader("select Category from Categories order by ID_Category", Db.ConnectionString)
        Dim names As New List(Of String)
        While reader.Read()
            names.Add(CStr(reader("Category")))
        End While
        ' The reader keeps the file open until it is closed; IsOpenHere looks for the file among
        ' this process's descriptors.
        Assert.True(Db.IsOpenHere())
        reader.Close()
        Assert.False(Db.IsOpenHere())
        Assert.Equal({"Ιστορία", "Γεωγραφία", "Επιστήμη"}, names)

        ' After Open, calls without a connection string use the open connection.
        Dm.Open(Db.ConnectionString, "Select * from Levels", CommandType.Text)
        Assert.Equal(1, Dm.ExecuteCommand("insert into High_Scores (PlayerName, Points) values ('Α', 5)"))
        Assert.Equal(5L, Dm.ExecuteScalar("select Points from High_Scores"))
        Dim sharedReader = Dm.ExecuteReader("select Level_Points from Levels order by ID_Level")
        Assert.True(sharedReader.Read())
        Assert.Equal(10L, sharedReader("Level_Points"))
        sharedReader.Close()
    End Sub

    <Fact>
    Public Sub FailuresRaiseOnDataErrorAndReturnTheDocumentedValue()
        ' A failed Open returns False and raises one error.
        Assert.False(Dm.Open(Db.ConnectionString, "Select * from NoSuchTable", CommandType.Text))
        Assert.Single(Errors)
        Assert.False(Dm.Open("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Db.Folder & "/missing.mdb", "Select * from Levels", CommandType.Text))
        ' Opening a missing file does not create it.
        Assert.False(IO.File.Exists(Db.Folder & "/missing.mdb"))
        Dm.Open(Db.ConnectionString, "Select * from Levels", CommandType.Text)
        Errors.Clear()
        ' A rejected filter returns False and leaves FilterText empty.
        Assert.False(Dm.RsFilter("Level_Points >>> 3"))
        Assert.Equal("", Dm.FilterText)
        Assert.Null(Dm.RsGetRow(99))
        Assert.Equal(-1L, Dm.RsGetMaxValue("NoSuchField"))
        Assert.Equal(0, Dm.ExecuteCommand("update NoSuchTable set x=1"))
        Assert.Null(Dm.ExecuteScalar("select nothing from nowhere", Db.ConnectionString))
        Assert.Null(Dm.ExecuteReader("select nothing from nowhere"))
        ' Each of the six failures since Errors was cleared raised exactly one error.
        Assert.Equal(6, Errors.Count)
    End Sub

End Class
