' Example of TileControls: TilePanel, TileGroupBox and TilePictureBox tile an image along the top or
' down the left, and a TileControler tiles any control, moving from one to another.
Imports Alvator.TileControls

Module Program

    Sub Main()
        ' A single 16 by 16 tile, a crimson circle on gold, is shared by all four tiling controls.
        Dim tile As New Bitmap(16, 16)
        Using g As Graphics = Graphics.FromImage(tile)
            g.Clear(Color.Gold)
            g.FillEllipse(Brushes.Crimson, 3, 3, 10, 10)
        End Using
        Dim frm As New Form With {.Text = "TileControls", .ClientSize = New Size(520, 300)}
        Dim panel As New TilePanel With {.Location = New Point(10, 10), .Size = New Size(150, 120), .TileImage = tile, .BorderStyle = BorderStyle.FixedSingle}
        Dim group As New TileGroupBox With {.Location = New Point(180, 10), .Size = New Size(150, 120), .TileImage = tile, .Text = "TileGroupBox"}
        Dim picture As New TilePictureBox With {.Location = New Point(350, 10), .Size = New Size(150, 120), .TileImage = tile, .BorderStyle = BorderStyle.FixedSingle}
        Dim label1 As New Label With {.Location = New Point(10, 200), .Size = New Size(150, 80), .BorderStyle = BorderStyle.FixedSingle, .Text = "Label 1"}
        Dim label2 As New Label With {.Location = New Point(180, 200), .Size = New Size(150, 80), .BorderStyle = BorderStyle.FixedSingle, .Text = "Label 2"}
        ' The TileControler tiles onto a plain Label, not a subclass, and starts out horizontal.
        Dim controler As New TileControler(label1, tile, Orientation.Horizontal)

        Dim turn As New Button With {.Text = "Horizontal / Vertical", .Location = New Point(10, 150), .Width = 150}
        AddHandler turn.Click, Sub()
                                   ' The panel's orientation serves as the state for all four.
                                   ' Every one is set to the same new value, so they always turn
                                   ' together.
                                   Dim o = If(panel.TileOrientation = TileControler.TileOrientationType.Horizontal, TileControler.TileOrientationType.Vertical, TileControler.TileOrientationType.Horizontal)
                                   panel.TileOrientation = o
                                   group.TileOrientation = o
                                   picture.TileOrientation = o
                                   controler.Orientation = o
                               End Sub
        Dim move As New Button With {.Text = "TileControler: other label", .Location = New Point(180, 150), .Width = 180}
        AddHandler move.Click, Sub()
                                   ' The controler is moved from one label to the other, whichever
                                   ' it is not on now.
                                   controler.Control = If(controler.Control Is label1, label2, label1)
                                   ' Both labels are refreshed, so the label left behind and the
                                   ' label gained are repainted at once.
                                   label1.Refresh()
                                   label2.Refresh()
                               End Sub
        frm.Controls.AddRange({panel, group, picture, label1, label2, turn, move})
        Application.Run(frm)
    End Sub

End Module
