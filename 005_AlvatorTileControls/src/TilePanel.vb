' Exposes a tile image and orientation, shown under Appearance in the designer, by passing both
' ITile properties through to a private TileControler bound to this control.
Imports System.ComponentModel

Public Class TilePanel
    Implements ITile

    Private tc As New TileControler

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Binding here attaches the helper to this control's Paint event; without it the tile
        ' settings are stored but never drawn.
        tc.Control = Me
    End Sub

    <Category("Appearance")> _
    Public Property TileImage() As Image Implements ITile.TileImage
        Get
            Return tc.Image
        End Get
        Set(ByVal Value As Image)
            tc.Image = Value
        End Set
    End Property

    <Category("Appearance")> _
    Public Property TileOrientation() As TileControler.TileOrientationType Implements ITile.TileOrientation
        Get
            Return tc.Orientation
        End Get
        Set(ByVal Value As TileControler.TileOrientationType)
            tc.Orientation = Value
        End Set
    End Property
End Class
