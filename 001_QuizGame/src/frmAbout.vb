''' <summary>
''' The about dialog: title, version, copyright and description from the assembly's information.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With My.Application.Info
            Me.Text = "Περί " & .Title
            LblTitle.Text = .Title
            LblVersion.Text = String.Format("Έκδοση {0}", .Version.ToString)
            LblCopyright.Text = .Copyright
            LblDescription.Text = .Description
        End With
    End Sub

End Class
