' Dialog that, on OK with a non-empty name, saves the current score, replaces the player's Onoma,
' resets Pontoi and sets HasChangedName; it closes either way.
Imports clsDataManager


Public Class frmNewPlayer
    ''' <summary>
    ''' Stays False if OK is pressed with an empty name, so callers can tell whether the player was
    ''' replaced.
    ''' </summary>
    Public Property HasChangedName As Boolean = False
    Private DatScores As New clsDataManager.clsDataManager

    Private Sub frmNewPlayer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frmNewPlayer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetDefaultCursor()
    End Sub

    Private Sub LbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LbtnOK.Click
        If txtPlayerName.TextLength > 0 Then
            ' Runs before Onoma and Pontoi are overwritten, while they still hold the previous
            ' player's values.
            SaveCurrentPlayerScore()
            CurrentPlayer.Onoma = txtPlayerName.Text
            CurrentPlayer.Pontoi = 0
            HasChangedName = True
        End If
        Me.Close()
    End Sub

End Class
