Imports PictureBoxFlash

Public Class PictureBoxFlashTests
    Implements IDisposable

    ''' <summary>
    ''' The form is bigger than the 150 by 150 control, so the AutoSize and resize cases still fit
    ''' inside it.
    ''' </summary>
    Private ReadOnly Host As New Form With {.ClientSize = New Size(300, 300)}
    Private ReadOnly Pic As New PictureBoxFlash.PictureBoxFlash With {.Size = New Size(150, 150)}

    Public Sub New()
        Host.Controls.Add(Pic)
        Host.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Host.Dispose()
    End Sub

    ''' <summary>
    ''' A solid fill means any pixel read identifies which image is on screen; the caller owns the
    ''' returned bitmap.
    ''' </summary>
    Private Shared Function Filled(ByVal w As Integer, ByVal h As Integer, ByVal c As Color) As Bitmap
        Dim bmp As New Bitmap(w, h)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(c)
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' The control is rendered off screen at its own size, so the pixel shows what its painting
    ''' produces, not what is on the screen.
    ''' </summary>
    Private Function PixelAt(ByVal x As Integer, ByVal y As Integer) As Color
        Using bmp As New Bitmap(Pic.Width, Pic.Height)
            Pic.DrawToBitmap(bmp, New Rectangle(0, 0, Pic.Width, Pic.Height))
            Return bmp.GetPixel(x, y)
        End Using
    End Function

    <Fact>
    Public Sub AnImageFadesInWithFlashInAndShowsAtOnceWithout()
        Pic.Image = Filled(150, 150, Color.Red)
        ' With FlashIn at its starting value the image fades in, so straight after assignment red
        ' is still below half strength.
        Assert.True(PixelAt(75, 75).R < 128)
        ' After two seconds of pumped messages the fade has finished and the pixel is full red.
        Pump(2000)
        Assert.Equal(Color.Red.ToArgb(), PixelAt(75, 75).ToArgb())

        Pic.FlashIn = False
        Pic.Image = Filled(150, 150, Color.Blue)
        ' With FlashIn off, the very first draw already shows full blue.
        Assert.Equal(Color.Blue.ToArgb(), PixelAt(75, 75).ToArgb())
    End Sub

    ''' <summary>
    ''' Expected rectangles for a 150 by 150 control: a 200 by 100 image scales to 150 by 75,
    ''' top-left in Normal, and centred in CenterImage at y = (150 - 75) / 2 = 37.5, shown as 38.
    ''' StretchImage fills 150 by 150. In the last two rows the control is 100 by 150, so a 200 by
    ''' 100 image scales to 100 by 50 at y = 50; or it is 150 by 100, so a 100 by 200 image scales
    ''' to 50 by 100 at x = 50.
    ''' </summary>
    <Theory>
    <InlineData(PictureBoxFlash.PictureBoxFlash.SizeModeEnum.Normal, 200, 100, 0, 0, 150, 75)>
    <InlineData(PictureBoxFlash.PictureBoxFlash.SizeModeEnum.CenterImage, 200, 100, 0, 38, 150, 75)>
    <InlineData(PictureBoxFlash.PictureBoxFlash.SizeModeEnum.CenterImage, 100, 200, 38, 0, 75, 150)>
    <InlineData(PictureBoxFlash.PictureBoxFlash.SizeModeEnum.StretchImage, 100, 200, 0, 0, 150, 150)>
    <InlineData(PictureBoxFlash.PictureBoxFlash.SizeModeEnum.AutoSize, 40, 30, 0, 0, 40, 30)>
    <InlineData(PictureBoxFlash.PictureBoxFlash.SizeModeEnum.CenterImage, 200, 100, 0, 50, 100, 50, 100, 150)>
    <InlineData(PictureBoxFlash.PictureBoxFlash.SizeModeEnum.CenterImage, 100, 200, 50, 0, 50, 100, 150, 100)>
    Public Sub EachSizeModePlacesTheImage(ByVal mode As PictureBoxFlash.PictureBoxFlash.SizeModeEnum, ByVal w As Integer, ByVal h As Integer,
                                          ByVal x As Integer, ByVal y As Integer, ByVal rw As Integer, ByVal rh As Integer,
                                          Optional ByVal cw As Integer = 150, Optional ByVal ch As Integer = 150)
        ' The size and mode are set before the image, and FlashIn is off, so no fade is in
        ' progress when the control is drawn.
        Pic.Size = New Size(cw, ch)
        Pic.FlashIn = False
        Pic.SizeMode = mode
        Pic.Image = Filled(w, h, Color.Green)
        ' The pixel is discarded; the call only makes the control paint once before RectImage is
        ' read.
        PixelAt(0, 0)
        Assert.Equal(New Rectangle(x, y, rw, rh), Pic.RectImage)
        ' AutoSize also resizes the control itself to the image, here 40 by 30.
        If mode = PictureBoxFlash.PictureBoxFlash.SizeModeEnum.AutoSize Then Assert.Equal(New Size(w, h), Pic.Size)
    End Sub

    Private ReadOnly Events As New List(Of String)

    ''' <summary>
    ''' Each animation event is logged under a short name, so a test can compare the whole sequence
    ''' in order.
    ''' </summary>
    Private Sub Listen()
        AddHandler Pic.OnStartAnimation, Sub(s) Events.Add("start")
        AddHandler Pic.OnPausedAnimation, Sub(s) Events.Add("pause")
        AddHandler Pic.OnStartAfterPausedAnimation, Sub(s) Events.Add("resume")
        AddHandler Pic.OnStopAnimation, Sub(s) Events.Add("stop")
        AddHandler Pic.OnImageChanged, Sub(s) Events.Add("image")
    End Sub

    <Fact>
    Public Sub AnImageListAnimationPlaysPausesResumesAndStopsAtTheEnd()
        Dim list As New ImageList
        For Each c As Color In {Color.Red, Color.Green, Color.Blue}
            list.Images.Add(Filled(16, 16, c))
        Next
        Pic.FlashIn = False
        Pic.ImageListAnimation = list
        Pic.AnimationDelay = 50
        Pic.AnimationLoop = False
        Listen()
        Pic.PlayAnimation()
        ' IsPlaying is already True right after PlayAnimation, before any frame is shown.
        Assert.True(Pic.IsPlaying)
        Pic.PauseAnimation()
        Assert.True(Pic.IsPaused)
        Pump(200)
        ' While the animation is paused, 200 ms pass with no image event.
        Assert.Equal({"start", "pause"}, Events)
        ' Playing after a pause raises the resume event rather than start.
        Pic.PlayAnimation()
        Pump(600)
        ' At 50 ms per frame, 600 ms covers all three frames; with AnimationLoop False the last
        ' frame is followed by stop, and IsPlaying turns False.
        Assert.Equal({"start", "pause", "resume", "image", "image", "image", "stop"}, Events)
        Assert.False(Pic.IsPlaying)
    End Sub

    <Fact>
    Public Sub AFolderAnimationLoopsOverItsImageFilesUntilStopped()
        ' A GUID in the folder name keeps each run's files apart from every other run's.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "pbf_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Filled(8, 8, Color.Red).Save(IO.Path.Combine(folder, "a.png"))
        ' The upper-case ".PNG" extension is still picked up, as the final colour set shows, so
        ' the extension match ignores case.
        Filled(8, 8, Color.Blue).Save(IO.Path.Combine(folder, "b.PNG"))
        ' An image under a name that is not an image's: the animation leaves it out.
        Filled(8, 8, Color.Green).Save(IO.Path.Combine(folder, "notes.txt"))
        Pic.FlashIn = False
        Pic.ImagesForAnimation = PictureBoxFlash.PictureBoxFlash.ImagesForAnimationEnum.fromImageFolder
        Pic.ImageFolderAnimation = folder
        Pic.AnimationDelay = 50
        Dim shown As New List(Of Integer)
        ' The handler records each frame's top-left colour and stops the animation on the fourth
        ' frame, which is two full passes over the two images.
        AddHandler Pic.OnImageChanged, Sub(s)
                                           shown.Add(CType(Pic.Image, Bitmap).GetPixel(0, 0).ToArgb())
                                           If shown.Count = 4 Then Pic.StopAnimation()
                                       End Sub
        Pic.PlayAnimation()
        Pump(800)
        Assert.Equal(4, shown.Count)
        ' The second pass repeats the first in the same order.
        Assert.Equal(shown.Take(2), shown.Skip(2))
        ' Only red and blue ever appear, so the green file saved as notes.txt is never shown.
        Assert.Equal(New HashSet(Of Integer) From {Color.Red.ToArgb(), Color.Blue.ToArgb()}, New HashSet(Of Integer)(shown))
    End Sub
End Class
