Imports System.ComponentModel

''' <summary>
''' The button that goes with LightPanel: a linear gradient from BackColor to BackColor2 in
''' GradientDirection (or the plain back colour when GradientUse is off), with its own colours
''' while the mouse is over it or presses it, and an optional growth while the mouse is over it.
''' </summary>
Public Class LightButton
    Inherits System.Windows.Forms.Button

    ''' <summary>
    ''' BackColor2 is the second gradient colour in the normal state; BackColor is the first.
    ''' </summary>
    Private _BackColor2 As Color = Color.WhiteSmoke
    Private _GradientUse As Boolean = True
    Private _GradientDirection As LinearGradientMode = LinearGradientMode.ForwardDiagonal
    ''' <summary>
    ''' In OnPaint the Over colours replace BackColor, BackColor2 and ForeColor while the mouse is
    ''' over the button. The Down colours replace them while it is pressed.
    ''' </summary>
    Private _BackColorOver As Color = Color.Gold
    Private _BackColorOver2 As Color = Color.Orange
    Private _ForeColorOver As Color = Color.Red
    Private _BackColorDown As Color = Color.Blue
    Private _BackColorDown2 As Color = Color.Aqua
    Private _ForeColorDown As Color = Color.LightBlue
    ''' <summary>
    ''' Enlarge is off by default. EnlargePercent is the growth of each side as a whole percentage.
    ''' </summary>
    Private _Enlarge As Boolean = False
    Private _EnlargePercent As Integer = 4
    ''' <summary>
    ''' OnPaint picks its colours from these two flags, which only the mouse overrides change.
    ''' </summary>
    Private _IsOver As Boolean = False
    Private _IsDown As Boolean = False
    ''' <summary>
    ''' The bounds before the mouse entered, given back when it leaves.
    ''' </summary>
    Private _NormalBounds As Rectangle

    <Category("Appearance"), Description("Το 2o χρώμα φόντου για Gradient")> _
    Public Property BackColor2() As Color
        Get
            Return _BackColor2
        End Get
        Set(ByVal Value As Color)
            _BackColor2 = Value
            ' The normal-state setters invalidate so the change shows at once. The setters of the
            ' Over and Down colours do not, so those show at the next repaint.
            Invalidate()
        End Set
    End Property

    <Category("Appearance"), Description("Να χρησιμοποιηθεί χρώμα Gradient;")> _
    Public Property GradientUse() As Boolean
        Get
            Return _GradientUse
        End Get
        Set(ByVal Value As Boolean)
            _GradientUse = Value
            Invalidate()
        End Set
    End Property

    <Category("Appearance"), Description("H κατεύθυνση του Gradient")> _
    Public Property GradientDirection() As LinearGradientMode
        Get
            Return _GradientDirection
        End Get
        Set(ByVal Value As LinearGradientMode)
            _GradientDirection = Value
            Invalidate()
        End Set
    End Property

    <Category("Appearance"), Description("Το χρώμα φόντου όταν το ποντίκι είναι πάνω από το πλήκτρο")> _
    Public Property BackColorOver() As Color
        Get
            Return _BackColorOver
        End Get
        Set(ByVal Value As Color)
            _BackColorOver = Value
        End Set
    End Property

    <Category("Appearance"), Description("Το 2ο χρώμα φόντου όταν το ποντίκι είναι πάνω από το πλήκτρο")> _
    Public Property BackColorOver2() As Color
        Get
            Return _BackColorOver2
        End Get
        Set(ByVal Value As Color)
            _BackColorOver2 = Value
        End Set
    End Property

    <Category("Appearance"), Description("Το χρώμα κειμένου όταν το ποντίκι είναι πάνω από το πλήκτρο")> _
    Public Property ForeColorOver() As Color
        Get
            Return _ForeColorOver
        End Get
        Set(ByVal Value As Color)
            _ForeColorOver = Value
        End Set
    End Property

    <Category("Appearance"), Description("Το χρώμα φόντου όταν πατιέται το πλήκτρο")> _
    Public Property BackColorDown() As Color
        Get
            Return _BackColorDown
        End Get
        Set(ByVal Value As Color)
            _BackColorDown = Value
        End Set
    End Property

    <Category("Appearance"), Description("Το 2ο χρώμα φόντου όταν πατιέται το πλήκτρο")> _
    Public Property BackColorDown2() As Color
        Get
            Return _BackColorDown2
        End Get
        Set(ByVal Value As Color)
            _BackColorDown2 = Value
        End Set
    End Property

    <Category("Appearance"), Description("Το χρώμα κειμένου όταν πατιέται το πλήκτρο")> _
    Public Property ForeColorDown() As Color
        Get
            Return _ForeColorDown
        End Get
        Set(ByVal Value As Color)
            _ForeColorDown = Value
        End Set
    End Property

    <Category("Behavior"), Description("Να μεγαλώνει το πλήκτρο όταν το ποντίκι είναι πάνω του;")> _
    Public Property Enlarge() As Boolean
        Get
            Return _Enlarge
        End Get
        Set(ByVal Value As Boolean)
            _Enlarge = Value
        End Set
    End Property

    <Category("Behavior"), Description("Το ποσοστό μεγέθυνσης του πλήκτρου")> _
    Public Property EnlargePercent() As Integer
        Get
            Return _EnlargePercent
        End Get
        Set(ByVal Value As Integer)
            ' The percentage is applied at each mouse enter with integer division. For example, 4
            ' on a 75 by 23 button adds 3 pixels of width and 0 of height.
            _EnlargePercent = Value
        End Set
    End Property

    ''' <summary>
    ''' The form's DialogResult is set after the Click handlers have run, because under Mono setting
    ''' a modal form's DialogResult closes it at once, before the handlers could read its controls.
    ''' </summary>
    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        ' Base Button.OnClick sets the form's DialogResult whenever the button's own is not None.
        ' Clearing it first stops that while the Click handlers run.
        Dim result As DialogResult = DialogResult
        DialogResult = DialogResult.None
        MyBase.OnClick(e)
        ' The button's own DialogResult is put back, so the next click behaves the same.
        DialogResult = result
        Dim frm As Form = FindForm()
        ' The result reaches the form only when the button is on a visible form and has a result
        ' other than None.
        If Not frm Is Nothing AndAlso frm.Visible AndAlso result <> DialogResult.None Then frm.DialogResult = result
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        _IsOver = True
        If _Enlarge Then
            ' The bounds are saved before growing, so leaving puts the button back exactly where
            ' it was.
            _NormalBounds = Bounds
            ' For a 100 by 30 button at 4 percent, dw is 4 and dh is 1. SetBounds then moves it 2
            ' left and 0 up and makes it 104 by 31.
            Dim dw As Integer = Width * _EnlargePercent \ 100
            Dim dh As Integer = Height * _EnlargePercent \ 100
            ' It grows around its centre.
            SetBounds(Left - dw \ 2, Top - dh \ 2, Width + dw, Height + dh)
        End If
        Invalidate()
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        ' The saved bounds are put back only when Enlarge is on and the mouse had entered, the
        ' same case in which the button grew.
        If _IsOver And _Enlarge Then Bounds = _NormalBounds
        _IsOver = False
        ' Down is cleared on leaving as well, so pressing and then dragging out does not keep the
        ' Down colours.
        _IsDown = False
        Invalidate()
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal mevent As MouseEventArgs)
        _IsDown = True
        Invalidate()
        MyBase.OnMouseDown(mevent)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal mevent As MouseEventArgs)
        _IsDown = False
        Invalidate()
        MyBase.OnMouseUp(mevent)
    End Sub

    Protected Overrides Sub OnPaint(ByVal pevent As PaintEventArgs)
        ' The base paint runs first and is then covered by the fill of the whole client rectangle.
        MyBase.OnPaint(pevent)
        Dim rect As New Rectangle(0, 0, Width, Height)
        Dim color1 As Color = BackColor
        Dim color2 As Color = _BackColor2
        Dim colorText As Color = ForeColor
        ' Down is checked before Over, so a press while the mouse is over shows the Down colours.
        If _IsDown Then
            color1 = _BackColorDown
            color2 = _BackColorDown2
            colorText = _ForeColorDown
        ElseIf _IsOver Then
            color1 = _BackColorOver
            color2 = _BackColorOver2
            colorText = _ForeColorOver
        End If
        ' LinearGradientBrush throws on a rectangle of zero width or height, so an empty button
        ' falls back to the solid brush.
        If _GradientUse And Width > 0 And Height > 0 Then
            Using brush As New LinearGradientBrush(rect, color1, color2, _GradientDirection)
                pevent.Graphics.FillRectangle(brush, rect)
            End Using
        Else
            Using brush As New SolidBrush(color1)
                pevent.Graphics.FillRectangle(brush, rect)
            End Using
        End If
        ' The text is always centred both ways in the chosen text colour; TextAlign is not
        ' consulted here.
        TextRenderer.DrawText(pevent.Graphics, Text, Font, rect, colorText, _
                              TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub

End Class
