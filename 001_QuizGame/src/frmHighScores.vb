' Shows the high-score table in a grid, ordered by points from highest down and then by player
' name. On load it opens the data manager, subscribes to its error event and binds its view to the
' grid. If either step fails, a message is shown and the form closes. On closing, the handler is
' detached and the data manager is closed.
Imports clsDataManager.clsDataManager

Public Class frmHighScores
    Dim DatScores As New clsDataManager.clsDataManager

    Private Sub frmHighScores_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Teardown errors are ignored so a failure in Close cannot stop the form from closing.
        On Error Resume Next
        RemoveHandler DatScores.OnDataError, AddressOf DatScoresError
        DatScores.Close()
        DatScores = Nothing
    End Sub


    Private Sub frmHighScores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Setting the datasource for the gride
            If Not DatScores.Open(strConn, "Select * from High_Scores order by Points DESC, Playername ASC", CommandType.Text) Then
                MsgBox("Δεν μπορώ να ανοίξω τον πίνακα των HIGH SCORES", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "High Scores")
                Me.Close()
                Exit Sub
            End If
            ' The handler is attached only after a successful open, so an open failure is reported
            ' by the message above instead.
            AddHandler DatScores.OnDataError, AddressOf DatScoresError
            If Not CreateGridScores() Then
                MsgBox("Δεν μπορώ να δημιουργήσω το Grid των HIGH SCORES", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "High Scores")
                Me.Close()
                Exit Sub
            End If

            'Setting the default close button
            Me.LbtnClose.Select()
        Catch
        Finally
            ' The cursor is reset on every path, including the early exits above.
            SetDefaultCursor()
        End Try

    End Sub
    Private Sub DatScoresError(ByVal err As String)
        MsgBox(err, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Σφάλμα")
    End Sub
    ''' <summary>
    ''' Returns False if binding throws or any named column is missing, which makes the caller close
    ''' the form.
    ''' </summary>
    Private Function CreateGridScores() As Boolean
        Try
            With grdScores
                .DataSource = DatScores.objDataView
                .Columns("ID_HighScore").Visible = False
                .Columns("PlayerName").HeaderText = "Όνομα παίκτη"
                .Columns("PlayerName").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns("PlayerName").Width = 185
                .Columns("Points").HeaderText = "Πόντοι"
                .Columns("Points").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("Points").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("Points").Width = 70
            End With
            Return True
        Catch : Return False
        End Try
    End Function

End Class
