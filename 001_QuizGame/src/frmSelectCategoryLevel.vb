' Lets the user pick a question category and difficulty level from two database-backed lists, and
' stores the choice in the shared CurrentQuestionProperties. Load opens both tables and preselects
' the stored IDs. OK copies the selected row's ID, description and points only when the selection
' differs from what is stored. FormClosing releases both data managers. The caller reads
' HasChanged after the form closes to learn whether a new selection was stored.
Option Explicit On
Option Infer Off
Imports TileControls
Imports System.Data.OleDb
Imports clsDataManager

Public Class frmSelectCategoryLevel
    ''' <summary>
    ''' Stays False on cancel, on an unchanged selection and after an error while copying values.
    ''' </summary>
    Private _HasChanged As Boolean = False
    Private DatCategories As New clsDataManager.clsDataManager
    Private DatLevels As New clsDataManager.clsDataManager
    Public Property HasChanged() As Boolean
        Get
            Return _HasChanged
        End Get
        Set(ByVal Value As Boolean)
            _HasChanged = Value
        End Set
    End Property
    Private Sub frmSelectCategoryLevel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Lets the second Close still run if the first one fails, for example when Load closed the
        ' form after a failed Open.
        On Error Resume Next
        DatCategories.Close()
        DatCategories = Nothing
        DatLevels.Close()
        DatLevels = Nothing
    End Sub
    Private Sub frmSelectCategoryLevel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' On failure the form closes at once and neither list is bound.
        If DatCategories.Open(strConn, "Select * from Categories", CommandType.Text) = False Then
            MsgBox("Δεν μπορώ να ανοίξω τον πίνακα των Κατηγοριών", MsgBoxStyle.Critical, "Κατηγορία/Επίπεδο")
            Me.Close()
            Exit Sub
        End If
        If DatLevels.Open(strConn, "Select * from Levels", CommandType.Text) = False Then
            MsgBox("Δεν μπορώ να ανοίξω τον πίνακα των Επιπέδων δυσκολίας", MsgBoxStyle.Critical, "Κατηγορία/Επίπεδο")
            Me.Close()
            Exit Sub
        End If
        ' Binding to objDataView makes SelectedIndex the row position in that view, which
        ' LbtnOK_Click uses to read the columns.
        Me.LstCategories.DataSource = DatCategories.objDataView
        Me.LstCategories.DisplayMember = "Category"
        Me.LstLevels.DataSource = DatLevels.objDataView
        Me.LstLevels.DisplayMember = "Level_Descr"


        With CurrentQuestionProperties
            ' -1 means nothing is stored yet, so neither list starts with a selection.
            If .CategoryID = -1 Then
                Me.LstCategories.SelectedIndex = -1
            Else
                ' The row with the stored ID is selected, wherever it stands; an ID that no row has
                ' selects nothing.
                Me.LstCategories.SelectedIndex = CInt(DatCategories.RsFind("ID_Category", .CategoryID))
            End If
            If .LevelID = -1 Then
                Me.LstLevels.SelectedIndex = -1
            Else
                ' Levels follow the same rule.
                Me.LstLevels.SelectedIndex = CInt(DatLevels.RsFind("ID_Level", .LevelID))
            End If
        End With

    End Sub
    Private Sub LbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LbtnOK.Click
        Dim SelectedCategory As Integer = Me.LstCategories.SelectedIndex
        Dim SelectedLevel As Integer = Me.LstLevels.SelectedIndex

        ' With either list unselected the form closes and nothing is stored.
        If SelectedCategory < 0 Or SelectedLevel < 0 Then
            Me.Close()
            Exit Sub
        End If
        Try
            SetWaitCursor()
            With CurrentQuestionProperties
                ' Matching IDs on both lists means nothing changed; Exit Sub still runs the
                ' Finally block.
                If DatCategories.objDataView.Item(SelectedCategory).Item("ID_Category") = .CategoryID And _
                    DatLevels.objDataView.Item(SelectedLevel).Item("ID_Level") = .LevelID Then
                    Me.Close()
                    Exit Sub
                End If

                ' The IDs are written first, so an exception further down leaves them updated
                ' while HasChanged is reset to False.
                .CategoryID = CLng(GetDBValueForNumeric(DatCategories.objDataView.Item(SelectedCategory).Item("ID_Category")))
                .CategoryDescription = CStr(GetDBValue(DatCategories.objDataView.Item(SelectedCategory).Item("Category")))

                .LevelID = CLng(GetDBValueForNumeric(DatLevels.objDataView.Item(SelectedLevel).Item("ID_Level")))
                .LevelDescription = CStr(GetDBValue(DatLevels.objDataView.Item(SelectedLevel).Item("Level_Descr")))
                .LevelPoints = CInt(GetDBValueForNumeric(DatLevels.objDataView.Item(SelectedLevel).Item("Level_Points")))
                _HasChanged = True
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Σφάλμα")
            _HasChanged = False
        Finally
            ' Runs on every path out of the Try and restores the cursor set by SetWaitCursor.
            Me.Close()
            SetDefaultCursor()
        End Try
    End Sub

End Class
