''' <summary>
''' Checks two things about LightButton: with a DialogResult set, it ends a modal dialog only after
''' its Click handlers have run, and with the gradient off its single back colour follows mouse
''' enter, press, release and leave. Each test gets a fresh form that hosts one button at fixed
''' bounds and is disposed afterwards. Colour renders the button into an off-screen bitmap and reads
''' one inner pixel, so each assertion checks what the button actually paints. In the dialog test,
''' the watcher's callback clicks the button while ShowDialog is blocking.
''' </summary>
Public Class LightButtonTests
    Implements IDisposable

    ''' <summary>
    ''' The 300 by 200 client area is large enough to hold the button at (50, 50) with size 100 by
    ''' 20.
    ''' </summary>
    Private ReadOnly Host As New Form With {.ClientSize = New Size(300, 200)}
    Private ReadOnly Btn As New LightButton.LightButton With {.Bounds = New Rectangle(50, 50, 100, 20), .GradientUse = False,
        .BackColor = Color.Green, .BackColorOver = Color.Gold, .BackColorDown = Color.Blue}

    Public Sub New()
        Host.Controls.Add(Btn)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Host.Dispose()
    End Sub

    Private Function Colour() As Integer
        Using bmp As New Bitmap(Btn.Width, Btn.Height)
            Btn.DrawToBitmap(bmp, New Rectangle(0, 0, Btn.Width, Btn.Height))
            ' Point (2, 2) lies inside the 100 by 20 face, two pixels in from the corner.
            Return bmp.GetPixel(2, 2).ToArgb()
        End Using
    End Function

    <Fact>
    Public Sub AnOkButtonEndsTheDialogWithOkAfterItsClickHandler()
        Btn.DialogResult = DialogResult.OK
        Dim visibleInClick As Boolean = False
        ' Host.Visible is captured inside the handler, so a True result proves the handler ran
        ' while the dialog was still open.
        AddHandler Btn.Click, Sub() visibleInClick = Host.Visible
        Dim result As DialogResult
        Using New DialogWatcher(Function(f)
                                    Btn.PerformClick()
                                    Return True
                                End Function)
            result = Host.ShowDialog()
        End Using
        Assert.Equal(DialogResult.OK, result)
        Assert.True(visibleInClick)
    End Sub

    <Fact>
    Public Sub TheColoursSwitchOnEnterPressAndLeave()
        Host.Show()
        Assert.Equal(Color.Green.ToArgb(), Colour())
        RaiseMouse(Btn, "MouseEnter")
        Assert.Equal(Color.Gold.ToArgb(), Colour())
        RaiseMouse(Btn, "MouseDown")
        Assert.Equal(Color.Blue.ToArgb(), Colour())
        ' MouseUp returns to the hover colour, Gold, rather than Green, because the pointer has
        ' not yet left the button.
        RaiseMouse(Btn, "MouseUp")
        Assert.Equal(Color.Gold.ToArgb(), Colour())
        RaiseMouse(Btn, "MouseLeave")
        Assert.Equal(Color.Green.ToArgb(), Colour())
    End Sub
End Class
