Option Explicit On
Option Strict On
Option Infer Off

Public NotInheritable Class frmSplash

    ''' <summary>
    ''' The designer text "Version {0}.{1:00}" is the format template, so version 2.5 shows "Version
    ''' 2.05".
    ''' </summary>
    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Version information is automatically retrieved from the assembly.
        'Please remember to update the values in the assembly information
        '  in the project properties dialog (under the "Project" menu).
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

    End Sub

End Class
