Partial Class TilePictureBox
    Inherits System.Windows.Forms.PictureBox

    ''' <summary>	
    ''' Erforderliche Designervariable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    'UserControl überschreibt den Löschvorgang zum Bereinigen der Komponentenliste.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Vom Komponenten-Designer generierter Code"

    'Hinweis: Die folgende Prozedur ist für den Komponenten-Designer erforderlich.
    'Sie kann mit dem Komponenten-Designer modifiziert werden. 
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

#End Region

End Class
