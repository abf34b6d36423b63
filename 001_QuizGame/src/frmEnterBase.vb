''' <summary>
''' Hosts a login control and closes the form on success, cancel or failure. Only success sets
''' IsSucceed, so a caller reads it after the form closes to learn the outcome.
''' </summary>
Public Class frmEnterBase

    Private _IsSucceed As Boolean = False
    Public Property IsSucceed() As Boolean
        Get
            Return _IsSucceed
        End Get
        Set(ByVal Value As Boolean)
            _IsSucceed = Value
        End Set
    End Property
    Private Sub frmEnterBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetDefaultCursor()
    End Sub

    Private Sub LoginControl1_OnSucceed() Handles LoginControl1.OnSucceed
        ' Set before Close so the flag is already True when the caller regains control.
        Me._IsSucceed = True
        Me.Close()
    End Sub

    Private Sub LoginControl1_OnCancelPressed() Handles LoginControl1.OnCancelPressed
        Me.Close()
    End Sub

    Private Sub LoginControl1_OnFailed() Handles LoginControl1.OnFailed
        MsgBox("Η πρόσβαση δεν επιτρέπεται!", MsgBoxStyle.Exclamation, "Τέλος προσπαθειών")
        Me.Close()
    End Sub

End Class
