Imports clsDataManager

''' <summary>
''' Edits the Categories and Levels tables, one tab each. A new row's ID is one past the largest.
''' frmQuizBase reads HasSaved and HasDeleted to rebind its combos and, after a delete, to reload
''' its questions.
''' </summary>
Public Class frmCategoryLevels

    Public Enum WhatTabEnum
        Category = 0
        Levels = 1
    End Enum

    Public Property SelectedTab As WhatTabEnum = WhatTabEnum.Category
    Public Property HasSaved As Boolean = False
    Public Property HasDeleted As Boolean = False
    ''' <summary>
    ''' True while frmQuizBase holds an unsaved new question: the reload that a delete causes would
    ''' drop it, so deleting is not offered.
    ''' </summary>
    Public Property IsAddNewModeQuestion As Boolean = False

    Private Sub frmCategoryLevels_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DatCategories.Open(strConn, "Select * from Categories", CommandType.Text) OrElse _
           Not DatLevels.Open(strConn, "Select * from Levels", CommandType.Text) Then
            Me.Close()
            Exit Sub
        End If
        DatCategories.BindData(txtIDCategory, "ID_Category")
        DatCategories.BindData(txtCategory, "Category")
        DatLevels.BindData(txtIDLevel, "ID_Level")
        DatLevels.BindData(txtLevelDescr, "Level_Descr")
        DatLevels.BindData(txtLevelPoints, "Level_Points")
        DatCategories.ShowDeleteButton = Not IsAddNewModeQuestion
        DatLevels.ShowDeleteButton = Not IsAddNewModeQuestion
        TabCategoryLevels.SelectedIndex = SelectedTab
        ShowPosition(DatCategories)
        ShowPosition(DatLevels)
        SetDefaultCursor()
    End Sub

    Private Sub frmCategoryLevels_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A row added and not saved is dropped.
        On Error Resume Next
        DatCategories.Close()
        DatLevels.Close()
    End Sub

    Private Sub Dat_OnMoveComplete(ByVal sender As Object) Handles DatCategories.OnMoveComplete, DatLevels.OnMoveComplete
        ShowPosition(CType(sender, DataNavigator.DataNavigator))
    End Sub

    Private Sub Dat_OnButtonAddClick(ByVal sender As Object) Handles DatCategories.OnButtonAddClick, DatLevels.OnButtonAddClick
        Dim dat As DataNavigator.DataNavigator = CType(sender, DataNavigator.DataNavigator)
        If dat.RsAddNew Then
            dat.Caption = "+ / " & CStr(dat.RsCount - 1)
            SetButtonsOnAdd(dat, True)
        End If
    End Sub

    Private Sub Dat_OnButtonSaveClick(ByVal sender As Object) Handles DatCategories.OnButtonSaveClick, DatLevels.OnButtonSaveClick
        Dim dat As DataNavigator.DataNavigator = CType(sender, DataNavigator.DataNavigator)
        If dat.RsUpdate() Then
            HasSaved = True
            SetButtonsOnAdd(dat, False)
            ShowPosition(dat)
        End If
    End Sub

    ''' <summary>
    ''' While adding, Delete cancels the new row; otherwise it asks, then deletes.
    ''' </summary>
    Private Sub Dat_OnButtonDeleteClick(ByVal sender As Object) Handles DatCategories.OnButtonDeleteClick, DatLevels.OnButtonDeleteClick
        Dim dat As DataNavigator.DataNavigator = CType(sender, DataNavigator.DataNavigator)
        If dat.RsMode = DataNavigator.DataNavigator.EnumRsMode.Add Then
            dat.RsCancelUpdate()
            dat.RsMoveFirst()
            SetButtonsOnAdd(dat, False)
        ElseIf Not dat.RsEmpty Then
            If MsgBox("Θέλετε να διαγράψετε την εγγραφή;", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Διαγραφή εγγραφής") = MsgBoxResult.Yes Then
                If dat.RsDelete() Then HasDeleted = True
            End If
        End If
        ShowPosition(dat)
    End Sub

    Private Sub Dat_OnDataError(ByVal sender As Object, ByVal err As String) Handles DatCategories.OnDataError, DatLevels.OnDataError
        MsgBox(err, MsgBoxStyle.Critical, "Σφάλμα δεδομένων")
    End Sub

    Private Sub SetButtonsOnAdd(ByVal dat As DataNavigator.DataNavigator, ByVal IsAdding As Boolean)
        dat.ButtonsNavigationEnable = Not IsAdding
        dat.SetButtonEnable(DataNavigator.DataNavigator.DataNavButtonsEnum.btnAdd, Not IsAdding)
    End Sub

    Private Sub ShowPosition(ByVal dat As DataNavigator.DataNavigator)
        dat.Caption = CStr(dat.RsPosition + 1) & " / " & CStr(dat.RsCount)
    End Sub

End Class
