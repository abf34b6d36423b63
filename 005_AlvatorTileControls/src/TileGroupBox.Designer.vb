Partial Class TileGroupBox
    Inherits System.Windows.Forms.GroupBox

    ''' <summary> 
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Alle verwendeten Ressourcen bereinigen
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Vom Komponenten-Designer generierter Code"
    ''' <summary> 
    ''' Erforderliche Methode für die Designerunterstützung. 
    ''' Der Inhalt der Methode sollte nicht mit dem Code-Editor geändert 
    ''' werden.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub
#End Region

End Class
