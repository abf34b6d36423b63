Imports Alvator.TileControls

''' <summary>
''' Each test draws controls into a bitmap and checks whether a given pixel is the red tile colour.
''' </summary>
Public Class TileControlsTests
    Implements IDisposable

    ''' <summary>
    ''' The host is shown so that DrawToBitmap renders the controls added to it.
    ''' </summary>
    Private ReadOnly Host As New Form With {.ClientSize = New Size(200, 200)}
    Private ReadOnly Tile As New Bitmap(10, 10)

    Public Sub New()
        Using g As Graphics = Graphics.FromImage(Tile)
            g.Clear(Color.Red)
        End Using
        Host.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Host.Dispose()
    End Sub

    ''' <summary>
    ''' True when the control's rendered pixel at (x, y) is exactly red, meaning the tile image
    ''' covers that spot.
    ''' </summary>
    Private Shared Function IsTile(ByVal ctrl As Control, ByVal x As Integer, ByVal y As Integer) As Boolean
        Using bmp As New Bitmap(ctrl.Width, ctrl.Height)
            ctrl.DrawToBitmap(bmp, New Rectangle(0, 0, ctrl.Width, ctrl.Height))
            Return bmp.GetPixel(x, y).ToArgb() = Color.Red.ToArgb()
        End Using
    End Function

    <Fact>
    Public Sub TheTileControlsTileAlongTheTopOrDownTheLeft()
        ' On a 95x95 control, a 10x10 tile laid in a horizontal band reaches (90, 5) but not (5,
        ' 90). Switching to vertical reverses both results.
        For Each ctrl As Control In New Control() {New TilePanel, New TileGroupBox, New TilePictureBox}
            ctrl.Size = New Size(95, 95)
            Host.Controls.Add(ctrl)
            Dim tiled As ITile = CType(ctrl, ITile)
            tiled.TileImage = Tile
            Assert.True(IsTile(ctrl, 90, 5))
            Assert.False(IsTile(ctrl, 5, 90))
            tiled.TileOrientation = TileControler.TileOrientationType.Vertical
            Assert.True(IsTile(ctrl, 5, 90))
            Assert.False(IsTile(ctrl, 90, 5))
        Next
    End Sub

    <Fact>
    Public Sub ATileControlerLetsGoOfItsFormerControl()
        Dim first As New Label With {.Size = New Size(50, 50)}
        Dim second As New Label With {.Size = New Size(50, 50), .Left = 60}
        Host.Controls.AddRange({first, second})
        ' Tiling starts as soon as the TileControler is constructed.
        Dim tc As New TileControler(first, Tile, Orientation.Horizontal)
        Assert.True(IsTile(first, 45, 5))
        ' Giving the TileControler a new control clears the tile from the first label and draws it
        ' on the second.
        tc.Control = second
        Assert.False(IsTile(first, 45, 5))
        Assert.True(IsTile(second, 45, 5))
    End Sub
End Class
