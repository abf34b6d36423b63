' Implements a picture box control that fades each newly assigned image in from transparent and
' can step through images from an ImageList or a folder as a slideshow. Assigning Image, either
' directly or from the animation timer, calls FlashNow, which sets _AlphaValue to 255 and starts
' _Timer. Each 100 ms tick lowers that value by FlashValue and repaints, and OnPaint draws through
' a color matrix until the value reaches 0, where it stops the timer. GetImageRect places the
' image for the chosen SizeMode and stores it in _rectImage, which later paints and RectImage
' reuse. PlayAnimation, PauseAnimation and StopAnimation drive a second timer whose ticks feed
' Image, while moving, resizing, showing or focusing the control restarts the fade through
' ReDrawPictureBox.
Option Strict On

Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing.Design

''' <summary>
''' Ο έλεγχος PictureBoxFlash
''' </summary>
<DefaultProperty("Image"), AttributeUsage(System.AttributeTargets.All And Not System.AttributeTargets.GenericParameter)> _
Public Class PictureBoxFlash
  ''' <summary>
  ''' Ειδοποίηση ότι το Animation πάγωσε
  ''' </summary>
  ''' <param name="sender">sender</param>
  Public Shadows Event OnStopAnimation(ByVal sender As Object)
  ''' <summary>
  ''' Raised by PauseAnimation, and only when the animation was playing.
  ''' </summary>
  Public Shadows Event OnPausedAnimation(ByVal sender As Object)
  ''' <summary>
  ''' Raised by PlayAnimation when it resumes from a pause instead of starting over.
  ''' </summary>
  Public Shadows Event OnStartAfterPausedAnimation(ByVal sender As Object)
  ''' <summary>
  ''' Ειδοποίηση ότι το Animation ξεκίνησε
  ''' </summary>
  ''' <param name="sender">sender</param>
  Public Shadows Event OnStartAnimation(ByVal sender As Object)
  ''' <summary>
  ''' Raised by the Image setter only for a non-Nothing image, after the fade has been started.
  ''' </summary>
  Public Shadows Event OnImageChanged(ByVal sender As Object)
  ''' <summary>
  ''' Shadows the base event and hides it from the designer and IntelliSense.
  ''' </summary>
  <EditorBrowsable(EditorBrowsableState.Never), Browsable(False)> _
  Public Shadows Event BackgroundImageChanged(ByVal sender As Object, ByVal e As System.EventArgs)

  ''' <summary>
  ''' Selects how OnPaint draws: a fade driven by _AlphaValue, or a direct opaque draw.
  ''' </summary>
  Public Enum FlashActionEnum As Integer
    forShowingWithFlash = 1
    forShowingNormal = 2
  End Enum

  ''' <summary>
  ''' Zoom shares the value of CenterImage, so the two are indistinguishable and GetImageRect lays
  ''' them out identically.
  ''' </summary>
  Public Enum SizeModeEnum As Integer
    Normal = 5
    CenterImage = 6
    StretchImage = 7
    AutoSize = 8
    Zoom = CenterImage
  End Enum

  ''' <summary>
  ''' Fade timer period in milliseconds; the FlashValue setter also uses it as its upper bound of
  ''' 100.
  ''' </summary>
  Private Const _TimerInterval As Integer = 100

  Private Const _AlphaValueMin As Integer = 0
  Private Const _AlphaValueMax As Integer = 255
  Private Const _InitFlashValue As Integer = 20
  ''' <summary>
  ''' Amount of transparency still to remove: 255 draws the image invisible, 0 draws it fully
  ''' opaque.
  ''' </summary>
  Private _AlphaValue As Integer

  Private _Timer As System.Windows.Forms.Timer
  Private _TimerAnimation As System.Windows.Forms.Timer
  ''' <summary>
  ''' Position of the next frame in the ImageList; reset only by a fresh PlayAnimation.
  ''' </summary>
  Private _IndexImageList As Integer
  Private _IndexImageFolder As Integer
  ''' <summary>
  ''' File paths gathered by GetFolderImagePaths; Nothing until a folder is read or after the folder
  ''' path is cleared.
  ''' </summary>
  Private _FolderImagesPaths As ArrayList

  ''' <summary>
  ''' True while a fade is running; _TimerTicked does nothing while it is False.
  ''' </summary>
  Private _IsShowing As Boolean
  Private _FlashAction As FlashActionEnum
  Private _FlashValue As Integer
  Private _FlashIn As Boolean
  Private _Image As Image
  Private _rectImage As Rectangle

  Private _Animating As Boolean
  Private _ImagesForAnimation As ImagesForAnimationEnum
  Private _AnimationDelay As Integer
  Private _IsPlaying As Boolean
  Private _IsPaused As Boolean
  Private _AnimationLoop As Boolean
  Private _ImageListAnimation As ImageList
  Private _ImageFolderAnimation As String
  Private _SizeMode As SizeModeEnum

  Private _strAbout As String

  ''' <summary>
  ''' SingleImage is an alias of ImageProvided; neither has a case in _TimerAnimationTicked, so with
  ''' either source animation ticks change nothing.
  ''' </summary>
  Public Enum ImagesForAnimationEnum As Integer
    fromImageList = 1
    fromImageFolder = 2
    ImageProvided = 3
    SingleImage = ImageProvided
  End Enum


  <CategoryAttribute("Appearance"), EditorBrowsable(EditorBrowsableState.Always), BrowsableAttribute(True), DescriptionAttribute("Περί")> _
  Public ReadOnly Property About() As String
    Get
      Return _strAbout
    End Get
  End Property

  <CategoryAttribute("Appearance"), BrowsableAttribute(True), _
    DescriptionAttribute("Η τιμή του Flashing (1-100) κατά την εμφάνιση της εικόνας"), EditorBrowsableAttribute(EditorBrowsableState.Always)> _
  Public Property FlashValue() As Integer
    Get
      Return _FlashValue
    End Get
    Set(ByVal Value As Integer)
      ' The bound comes from _TimerInterval, so valid values are 1 to 100; a rejected value shows
      ' a message box and the old value stays.
      If Value < 1 Or Value > _TimerInterval Then
        MsgBox("Δώστε από 1 έως 100", MsgBoxStyle.Exclamation, "FlashValue")
        Exit Property
      End If
      If Value = _FlashValue Then Exit Property

      _FlashValue = Value
      If Me.DesignMode Then
        'In design mode
        ReDrawPictureBox()
      End If
    End Set
  End Property


  <CategoryAttribute("Appearance"), DescriptionAttribute("Να κάνει Flashing κατά την εμφάνιση της εικόνας;"), _
     EditorBrowsableAttribute(EditorBrowsableState.Always), BrowsableAttribute(True)> _
  Public Property FlashIn() As Boolean
    Get
      Return _FlashIn
    End Get
    Set(ByVal Value As Boolean)
      ' Keeps _FlashAction in step with the flag, because OnPaint chooses its drawing path from
      ' _FlashAction, not from _FlashIn.
      If Value = _FlashIn Then Exit Property

      _FlashIn = Value

      If _FlashIn Then
        _FlashAction = FlashActionEnum.forShowingWithFlash
      Else
        _FlashAction = FlashActionEnum.forShowingNormal
      End If
      If Me.DesignMode Then
        'In design mode
        ReDrawPictureBox()
      End If
    End Set
  End Property


  <CategoryAttribute("Appearance"), EditorBrowsableAttribute(EditorBrowsableState.Always), _
     DescriptionAttribute("Η εικόνα που θα γίνεται flashing"), BrowsableAttribute(True)> _
  Public Shadows Property Image() As Image
    Get
      Return _Image
    End Get
    Set(ByVal Value As Image)
      _Image = Value
      If _Image Is Nothing Then
        ' With no image, both OnPaint branches are skipped, so only the background shows, and
        ' OnImageChanged is not raised.
        Me.Refresh()
      Else
        ' When this changes the size, OnResize restarts the fade at once; the calls below then
        ' restart it again from full transparency.
        If _SizeMode = SizeModeEnum.AutoSize Then Me.Size = _Image.Size
        If Me.FlashIn Then
          _AlphaValue = _AlphaValueMax
          _FlashAction = FlashActionEnum.forShowingWithFlash
          FlashNow(FlashActionEnum.forShowingWithFlash)
        Else
          _AlphaValue = _AlphaValueMin
          _FlashAction = FlashActionEnum.forShowingNormal
          FlashNow(FlashActionEnum.forShowingNormal)
        End If
        RaiseEvent OnImageChanged(Me)
      End If
    End Set
  End Property

  <DescriptionAttribute("Τρόπος τοποθέτησης της εικόνας στο PictureBox"), CategoryAttribute("Appearance"), BrowsableAttribute(True), EditorBrowsableAttribute(EditorBrowsableState.Always)> _
  Public Shadows Property SizeMode() As SizeModeEnum
    Get
      Return _SizeMode
    End Get
    Set(ByVal Value As SizeModeEnum)
      If _SizeMode = Value Then Exit Property
      _SizeMode = Value
      ' Resizes the control only when an image exists; switching away from AutoSize leaves the
      ' control at its current size.
      If _SizeMode = SizeModeEnum.AutoSize And Not _Image Is Nothing Then Me.Size = _Image.Size
      If Me.DesignMode Then
        'In design mode
        ReDrawPictureBox()
      End If
    End Set
  End Property

  <BrowsableAttribute(False), EditorBrowsableAttribute(EditorBrowsableState.Always), _
     DescriptionAttribute("O χώρος όπου θα σχεδιαστεί η εικόνα εντός του picturebox")> _
  Public ReadOnly Property RectImage() As Rectangle
    Get
      ' Holds the rectangle used by the most recent paint; before any paint it is the empty
      ' rectangle.
      If _rectImage.Equals(Nothing) = False Then Return _rectImage
    End Get
  End Property


  <EditorBrowsableAttribute(EditorBrowsableState.Always), DescriptionAttribute("Να κάνει Animation τις εικόνες;"), _
     CategoryAttribute("Animation"), BrowsableAttribute(True)> _
  Public Property Animating() As Boolean
    Get
      Return (_Animating)
    End Get
    Set(ByVal Value As Boolean)
      _Animating = Value
    End Set
  End Property


  <EditorBrowsableAttribute(EditorBrowsableState.Always), CategoryAttribute("Animation"), _
     BrowsableAttribute(True), DescriptionAttribute("Οι εικόνες για το Animation")> _
  Public Property ImagesForAnimation() As ImagesForAnimationEnum
    Get
      Return _ImagesForAnimation
    End Get
    Set(ByVal Value As ImagesForAnimationEnum)
      _ImagesForAnimation = Value
    End Set
  End Property


  <CategoryAttribute("Animation"), DescriptionAttribute("Ο χρόνος καθυστέρησης μεταξύ των εικόνων στο Animation"), _
     EditorBrowsableAttribute(EditorBrowsableState.Always), BrowsableAttribute(True)> _
  Public Property AnimationDelay() As Integer
    Get
      Return _AnimationDelay
    End Get
    Set(ByVal Value As Integer)
      Try
        ' Zero or negative values are dropped without notice; a positive value also updates the
        ' timer interval at once, so the next frame waits the new delay.
        If Value > 0 Then
          _AnimationDelay = Value
          _TimerAnimation.Interval = Value
        End If
      Catch
        MsgBox("Δεν δώσατε έγκυρη τιμή", MsgBoxStyle.Critical, "AnimationDelay")
      End Try
    End Set
  End Property


  <DescriptionAttribute("Παίζει το Animation;"), CategoryAttribute("Animation"), _
     BrowsableAttribute(False), EditorBrowsableAttribute(EditorBrowsableState.Always)> Public ReadOnly Property IsPlaying() As Boolean
    Get
      Return _IsPlaying
    End Get
  End Property


  <EditorBrowsableAttribute(EditorBrowsableState.Always), BrowsableAttribute(False), CategoryAttribute("Animation"), _
     DescriptionAttribute("Πάγωσε το Animation;")> Public ReadOnly Property IsPaused() As Boolean
    Get
      Return _IsPaused
    End Get
  End Property


  <DescriptionAttribute("Να παίζει το Animation συνεχώς;"), CategoryAttribute("Animation"), _
     BrowsableAttribute(True), EditorBrowsableAttribute(EditorBrowsableState.Always)> _
  Public Property AnimationLoop() As Boolean
    Get
      Return _AnimationLoop
    End Get
    Set(ByVal Value As Boolean)
      _AnimationLoop = Value
    End Set
  End Property


  <CategoryAttribute("Animation"), EditorBrowsableAttribute(EditorBrowsableState.Always), BrowsableAttribute(True), _
     DescriptionAttribute("To ImageList για το Animation")> Public Property ImageListAnimation() As ImageList
    Get
      Return _ImageListAnimation
    End Get
    Set(ByVal Value As ImageList)
      _ImageListAnimation = Value
    End Set
  End Property


  <CategoryAttribute("Animation"), DescriptionAttribute("Το πλήρες path του φακέλου που περιέχει τις εικόνες για το Animation"), _
     EditorBrowsableAttribute(EditorBrowsableState.Always), BrowsableAttribute(True)> _
  Public Property ImageFolderAnimation() As String
    Get
      Return _ImageFolderAnimation
    End Get
    Set(ByVal Value As String)
      ' An empty path clears the stored list of files, so a folder animation has nothing to show
      ' until a new folder is read.
      If Value.Length = 0 Then
        _ImageFolderAnimation = Value
        _FolderImagesPaths = Nothing
        Exit Property
      End If
      If IO.Directory.Exists(Value) Then
        _ImageFolderAnimation = Value
        Exit Property
      End If
      ' A folder that does not exist only raises a message box; the previous path is kept.
      MsgBox("Ο φάκελος δεν υπάρχει στο δίσκο", MsgBoxStyle.Critical, "ImageFolderAnimation")
    End Set
  End Property


  ''' <summary>
  ''' Hidden from the designer and IntelliSense; it only passes through to the base property.
  ''' </summary>
  <EditorBrowsableAttribute(EditorBrowsableState.Never), BrowsableAttribute(False)> Public Overloads Property BackgroundImage() As Image
    Get
      Return MyBase.BackgroundImage
    End Get
    Set(ByVal value As Image)
      MyBase.BackgroundImage = value
    End Set
  End Property


  <BrowsableAttribute(False), EditorBrowsableAttribute(EditorBrowsableState.Never)> Protected Overrides Sub OnPaintBackground(ByVal pevent As System.Windows.Forms.PaintEventArgs)
    MyBase.OnPaintBackground(pevent)
  End Sub

  Public Sub New()
    InitializeComponent()
    Me.BackColor = Color.Black
    Me.Size = New Size(150, 150)
    _AlphaValue = _AlphaValueMin

    ' These setters run before the timers are created; no redraw reaches _Timer here because Image
    ' is still Nothing.
    FlashValue = _InitFlashValue
    FlashIn = True
    _Timer = New Timer
    _Timer.Enabled = False
    _Timer.Interval = _TimerInterval

    _IsShowing = False
    _FlashAction = FlashActionEnum.forShowingWithFlash
    _SizeMode = SizeModeEnum.CenterImage

    _rectImage = New Rectangle

    _Animating = False
    _AnimationDelay = 1500
    _TimerAnimation = New Timer
    _TimerAnimation.Enabled = False
    _TimerAnimation.Interval = _AnimationDelay
    _IsPlaying = False
    _IsPaused = False
    _AnimationLoop = True

    _ImagesForAnimation = ImagesForAnimationEnum.fromImageList

    _ImageListAnimation = New ImageList
    _ImageFolderAnimation = ""

    ' Handlers are attached after both timers exist, and neither timer runs until FlashNow or
    ' PlayAnimation enables it.
    AddHandler _Timer.Tick, AddressOf _TimerTicked
    AddHandler _TimerAnimation.Tick, AddressOf _TimerAnimationTicked
    _strAbout = "PictureBoxFlash Ver 2.0 - By SoldeRex"
  End Sub


  Private Sub _TimerTicked(ByVal sender As Object, ByVal e As System.EventArgs)
    If _IsShowing Then
      ' With the default FlashValue of 20, the value goes 255, 235, ..., 15, then -5, which
      ' becomes 0, so a fade takes 13 ticks, about 1.3 seconds.
      _AlphaValue -= FlashValue
      ' When the value falls below zero it is clamped to 0. The repaint that sees 0 draws the
      ' image whole, switches _Timer off and clears _IsShowing.
      If _AlphaValue < 0 Then
        _AlphaValue = 0
      End If
      Me.Refresh()
    End If
  End Sub


  ''' <summary>
  ''' Ο timer που γίνεται το Animation
  ''' </summary>
  Private Sub _TimerAnimationTicked(ByVal sender As Object, ByVal e As System.EventArgs)
    Select Case _ImagesForAnimation

      Case ImagesForAnimationEnum.fromImageList
        If _ImageListAnimation Is Nothing Then Exit Sub

        Try
          ' Each frame goes through the Image setter, so with FlashIn every frame fades in; a
          ' failed lookup is swallowed and the Finally block still advances the index.
          Me.Image = _ImageListAnimation.Images(_IndexImageList)
        Catch

        Finally
          _IndexImageList += 1
          ' Past the last frame the index wraps to 0 when looping, otherwise the animation stops;
          ' an empty list fails on every tick and wraps the same way.
          If _IndexImageList > _ImageListAnimation.Images.Count - 1 Then
            If _AnimationLoop Then
              _IndexImageList = 0
            Else
              StopAnimation()
            End If
          End If
        End Try

      Case ImagesForAnimationEnum.fromImageFolder
        If _FolderImagesPaths Is Nothing Then Exit Sub


        Try
          ' Each tick loads the file again from disk; a file that cannot be loaded is skipped by
          ' the empty Catch block, and the index still moves on.
          Me.Image = Drawing.Image.FromFile(CType(_FolderImagesPaths.Item(_IndexImageFolder), String))
        Catch

        Finally
          _IndexImageFolder += 1
          If _IndexImageFolder > _FolderImagesPaths.Count - 1 Then
            If _AnimationLoop Then
              _IndexImageFolder = 0
            Else
              StopAnimation()
            End If
          End If
        End Try
    End Select
  End Sub


  Protected Overrides Sub OnPaint(ByVal pe As System.Windows.Forms.PaintEventArgs)
    MyBase.OnPaint(pe)
    If _FlashAction = FlashActionEnum.forShowingWithFlash And Not Me.Image Is Nothing Then
      If _AlphaValue <= 0 Then
        ' The final opaque draw reuses _rectImage from the previous fade frame instead of
        ' computing it again.
        _Timer.Enabled = False
        _IsShowing = False
        pe.Graphics.DrawImage(Me.Image, _rectImage, 0, 0, Me.Image.Width, Me.Image.Height, GraphicsUnit.Pixel)
      Else
        ' A new ColorMatrix is the identity, so only the alpha scale set next changes; for example
        ' _AlphaValue 235 gives (255 - 235) / 255, about 0.08 opacity, and 15 gives about 0.94.
        Dim alphaMatrix As New Imaging.ColorMatrix

        ' Matrix33 scales the alpha channel of every pixel: transparent at 255, whole at 0.
        alphaMatrix.Matrix33 = CSng(_AlphaValueMax - _AlphaValue) / _AlphaValueMax
        Dim imageAttributes As New Imaging.ImageAttributes
        imageAttributes.SetColorMatrix(alphaMatrix)
        ' The rectangle is computed again on every fade frame, so a size change during the fade
        ' moves the image at once.
        _rectImage = GetImageRect(pe)
        pe.Graphics.DrawImage(Me.Image, _rectImage, 0, 0, Me.Image.Width, Me.Image.Height, GraphicsUnit.Pixel, imageAttributes)
        imageAttributes.Dispose()
        alphaMatrix = Nothing
      End If
    ElseIf _FlashAction = FlashActionEnum.forShowingNormal And Not Me.Image Is Nothing Then
      ' Keeps _AlphaValue at the opaque end while plain drawing is in use.
      _AlphaValue = _AlphaValueMin
      _rectImage = GetImageRect(pe)
      pe.Graphics.DrawImage(Me.Image, _rectImage, 0, 0, Me.Image.Width, Me.Image.Height, GraphicsUnit.Pixel)
    End If
  End Sub


  Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
    MyBase.OnResize(e)
    ReDrawPictureBox()
  End Sub


  Private Function GetImageRect(ByVal pe As System.Windows.Forms.PaintEventArgs) As Rectangle
    Dim imageWidth, imageHeight As Integer
    Dim imageLeft, imageTop As Integer
    imageLeft = 0
    imageTop = 0
    imageWidth = Me.Width
    imageHeight = Me.Height
    ' AutoSize draws the image at its own size from the top-left corner.
    If Me.SizeMode = SizeModeEnum.AutoSize Then
      _rectImage = New Rectangle(imageLeft, imageTop, Me.Image.Width, Me.Image.Height)
      Return _rectImage
    End If
    ' Wider images fill the width and scale their height; square and taller images take the other
    ' branch and fill the height.
    If Me.Image.Width > Me.Image.Height Then
      _rectImage.Width = imageWidth
      ' Example: a 300x200 image in a 150x150 control gives width 150 and height 200 / 300 * 150 =
      ' 100, and CenterImage then sets Y = (150 - 100) / 2 = 25.
      _rectImage.Height = CType(Me.Image.Height / Me.Image.Width * imageWidth, Integer)
      ' AutoSize has already returned, and Zoom equals CenterImage, so these three cases cover
      ' every value.
      Select Case Me.SizeMode
        Case SizeModeEnum.Normal
          _rectImage.X = imageLeft
          _rectImage.Y = imageTop

        Case SizeModeEnum.CenterImage
          _rectImage.X = imageLeft
          _rectImage.Y = CType((imageHeight - _rectImage.Height) / 2, Integer)

        Case SizeModeEnum.StretchImage
          _rectImage.X = imageLeft
          _rectImage.Y = imageTop
          ' Stretch replaces the scaled height, so both dimensions fill the control and the aspect
          ' ratio is lost.
          _rectImage.Height = imageHeight
      End Select
    Else
      _rectImage.Height = imageHeight
      ' Example: a 120x200 image in a 150x150 control gives height 150 and width 120 / 200 * 150 =
      ' 90, and CenterImage then sets X = (150 - 90) / 2 = 30.
      _rectImage.Width = CType(Me.Image.Width / Me.Image.Height * imageHeight, Integer)
      Select Case Me.SizeMode
        Case SizeModeEnum.Normal
          _rectImage.X = imageLeft
          _rectImage.Y = imageTop

        Case SizeModeEnum.CenterImage
          _rectImage.X = CType((imageWidth - _rectImage.Width) / 2, Integer)
          _rectImage.Y = imageTop

        Case SizeModeEnum.StretchImage
          _rectImage.X = imageLeft
          _rectImage.Y = imageTop
          _rectImage.Width = imageWidth
      End Select
    End If
    Return _rectImage
  End Function

  Private Sub ReDrawPictureBox()
    ' With FlashIn this restarts the fade from full transparency, so moving or resizing the
    ' control replays it; with no image nothing happens.
    If FlashIn And Not Me.Image Is Nothing Then
      Me.FlashNow(FlashActionEnum.forShowingWithFlash)
    ElseIf Not FlashIn And Not Me.Image Is Nothing Then
      Me.FlashNow(FlashActionEnum.forShowingNormal)
    End If
  End Sub


  Protected Overrides Sub OnMove(ByVal e As System.EventArgs)
    MyBase.OnMove(e)
    ReDrawPictureBox()
  End Sub


  Protected Overrides Sub OnVisibleChanged(ByVal e As System.EventArgs)
    MyBase.OnVisibleChanged(e)
    If Me.Visible Then
      ReDrawPictureBox()
    End If
  End Sub


  Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
    MyBase.OnGotFocus(e)
    If Me.Visible Then
      ReDrawPictureBox()
    End If
  End Sub


  Public Sub FlashNow(ByVal FlashAction As FlashActionEnum)
    ' Acts only when the requested action matches FlashIn, so a mismatched request is ignored; the
    ' image stays as drawn until the first tick repaints it, 100 ms later.
    If FlashIn And FlashAction = FlashActionEnum.forShowingWithFlash And Not Me.Image Is Nothing Then
      _AlphaValue = _AlphaValueMax
      _FlashAction = FlashActionEnum.forShowingWithFlash
      _IsShowing = True
      _Timer.Enabled = True
    ElseIf Not FlashIn And FlashAction = FlashActionEnum.forShowingNormal And Not Me.Image Is Nothing Then
      Me.Refresh()
    End If
  End Sub

  ''' <summary>
  ''' Παίζει το Animation
  ''' </summary>
  Public Sub PlayAnimation()
    ' A repeated call while playing is ignored and raises no event.
    If _IsPlaying Then Exit Sub

    ' Resuming keeps the frame indices and the file list, so playback continues from the frame
    ' after the last one shown.
    If _IsPaused Then
      _TimerAnimation.Enabled = True
      _IsPlaying = True
      _IsPaused = False
      RaiseEvent OnStartAfterPausedAnimation(Me)
    Else
      ' A fresh start rewinds both indices and reads the folder again, so files added since the
      ' last run are included; the first frame appears only after one AnimationDelay.
      _IndexImageList = 0
      _IndexImageFolder = 0
      If _ImagesForAnimation = ImagesForAnimationEnum.fromImageFolder Then
        GetFolderImagePaths(_ImageFolderAnimation)
      End If
      _TimerAnimation.Enabled = True
      _IsPlaying = True
      RaiseEvent OnStartAnimation(Me)
    End If
  End Sub

  ''' <summary>
  ''' Πάγωσε το Animation στην τρέχουσα εικόνα
  ''' </summary>
  Public Sub PauseAnimation()
    ' Pausing when the animation is not playing changes nothing and raises no event.
    If _IsPlaying Then
      _TimerAnimation.Enabled = False
      _IsPlaying = False
      _IsPaused = True
      RaiseEvent OnPausedAnimation(Me)
    End If
  End Sub


  ''' <summary>
  ''' Always raises OnStopAnimation, even when nothing was playing; because _IsPaused is cleared,
  ''' the next PlayAnimation rewinds to the first frame.
  ''' </summary>
  Public Sub StopAnimation()
    _TimerAnimation.Enabled = False
    _IsPlaying = False
    _IsPaused = False
    RaiseEvent OnStopAnimation(Me)
  End Sub

  ''' <summary>
  ''' Load from this location images to ArrayList(_FolderImagesPaths)
  ''' </summary>
  ''' <param name="whatFolder">Physical location of images</param>
  Private Sub GetFolderImagePaths(ByVal whatFolder As String)
    ' An empty path, or a folder that does not exist, leaves the previous file list as it was.
    If whatFolder.Length = 0 Then Exit Sub
    If IO.Directory.Exists(whatFolder) Then
      _FolderImagesPaths = New ArrayList
      Dim numberFiles, indexFile As Integer
      Dim allFiles As String() = IO.Directory.GetFiles(whatFolder)
      numberFiles = allFiles.GetLength(0)
      Dim ext As String
      For indexFile = 0 To numberFiles - 1
        ' Upper-casing makes the match ignore case, so "photo.Jpg" gives ".JPG" and is kept; only
        ' files directly inside the folder are read, in the order GetFiles returns them.
        ext = (IO.Path.GetExtension(allFiles(indexFile))).ToUpper
        If ext = ".JPG" Or ext = ".BMP" Or ext = ".GIF" Or ext = ".PNG" Or ext = ".JPEG" Then
          _FolderImagesPaths.Add(allFiles(indexFile))
        End If
      Next
      ' Also stores the folder path, bypassing the property setter and its message box.
      _ImageFolderAnimation = whatFolder
    End If
  End Sub

End Class
