Partial Class PictureBoxFlash
  Inherits System.Windows.Forms.PictureBox

  ''' <summary>
  ''' Dispose the component 
  ''' </summary>
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' Required method for Designer support 
  ''' Do not change the contents
  ''' of this method with the code editor.
  ''' </summary>
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    components = New System.ComponentModel.Container
  End Sub

End Class
