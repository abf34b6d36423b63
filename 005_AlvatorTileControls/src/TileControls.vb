''' <summary>
''' Paints an image repeatedly along one edge of a control by handling that control's Paint event.
''' Assigning Control wires OnPaint, which hands the stored image and orientation to the shared
''' TileControl routine. Changing Image or Orientation later calls Refresh, so the next paint uses
''' the new values. ITile lets controls expose the same two settings.
''' </summary>
Public Class TileControler
    Private _image As Image
    Private _orientation As TileOrientationType = TileOrientationType.Horizontal
    Private _control As Control

    Public Sub New()

    End Sub

    Public Sub New(ByVal ctrl As Control, ByVal img As Image, ByVal o As Orientation)
        _image = img
        _orientation = o
        Me.Control = ctrl
    End Sub

    Public Property Control() As Control
        Get
            Return _control
        End Get
        Set(ByVal Value As Control)
            ' Detaching first means a replaced control stops drawing tiles, and assigning the same
            ' control again leaves one handler, not two.
            If Not _control Is Nothing Then
                RemoveHandler _control.Paint, AddressOf OnPaint
            End If
            _control = Value
            If Not _control Is Nothing Then
                AddHandler _control.Paint, AddressOf OnPaint
            End If
        End Set
    End Property

    Public Sub OnPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        TileControl(_control, _image, _orientation, e.Graphics)
    End Sub

    Public Enum TileOrientationType
        Horizontal
        Vertical
    End Enum

    Public Property Orientation() As TileOrientationType
        Get
            Return _orientation
        End Get
        Set(ByVal Value As TileOrientationType)
            _orientation = Value
            If Not _control Is Nothing Then
                _control.Refresh()
            End If
        End Set
    End Property

    Public Property Image() As Image
        Get
            Return _image
        End Get
        Set(ByVal Value As Image)
            _image = Value
            If Not _control Is Nothing Then
                _control.Refresh()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Draws one row along the top or one column down the left edge, never a full grid, and draws
    ''' nothing when img is Nothing.
    ''' </summary>
    Shared Sub TileControl(ByVal ctrl As Control, ByVal img As Image, ByVal orientation As TileOrientationType, ByVal g As Graphics)
        If Not img Is Nothing Then
            Dim cX As Integer
            If orientation = TileOrientationType.Horizontal Then
                ' CInt rounds to nearest, so the added tile and the inclusive loop cover any
                ' shortfall: a 250-pixel control and a 100-pixel image give CInt(2.5)=2, plus 1 is
                ' 3, and tiles are drawn at x 0, 100, 200 and 300.
                cX = CInt(ctrl.Width / img.Width) + 1
                Try
                    For i As Integer = 0 To cX
                        g.DrawImage(img, New Point(i * img.Width, 0))
                    Next
                Catch
                End Try
            Else
                Dim cY As Integer = CInt(ctrl.Height / img.Height) + 1
                Try
                    For i As Integer = 0 To cY
                        g.DrawImage(img, New Point(0, i * img.Height))
                    Next
                Catch
                End Try
            End If
        End If
    End Sub
End Class

Public Interface ITile
    Property TileImage() As Image
    Property TileOrientation() As TileControler.TileOrientationType
End Interface
