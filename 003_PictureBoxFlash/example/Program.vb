' Example of PictureBoxFlash: an image that fades in or shows at once in each SizeMode, and an
' animation from an ImageList or a folder that plays, pauses, resumes, stops and loops.
Imports System.IO

Module Program

    ''' <summary>
    ''' Pic and Log are module fields so that every button lambda and event handler in Main can
    ''' reach them.
    ''' </summary>
    Private Pic As New PictureBoxFlash.PictureBoxFlash With {.Location = New Point(10, 10), .Size = New Size(200, 200)}
    Private Log As New ListBox With {.Location = New Point(360, 10), .Size = New Size(220, 300)}

    ''' <summary>
    ''' Picture draws a plain bitmap of the given size with the text near its top-left corner. The
    ''' different widths and heights below make each SizeMode look different.
    ''' </summary>
    Private Function Picture(ByVal text As String, ByVal back As Color, ByVal w As Integer, ByVal h As Integer) As Bitmap
        Dim bmp As New Bitmap(w, h)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(back)
            g.DrawString(text, New Font(FontFamily.GenericSansSerif, 20), Brushes.White, 5, 5)
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Add places each button in the column at x 220 and runs the given action on its Click. The
    ''' callers space them 30 apart, with a wider gap before the animation buttons.
    ''' </summary>
    Private Function Add(ByVal frm As Form, ByVal text As String, ByVal y As Integer, ByVal click As Action) As Button
        Dim btn As New Button With {.Text = text, .Location = New Point(220, y), .Size = New Size(130, 24)}
        AddHandler btn.Click, Sub() click()
        frm.Controls.Add(btn)
        Return btn
    End Function

    Sub Main()
        Dim frm As New Form With {.Text = "PictureBoxFlash", .ClientSize = New Size(590, 320)}
        frm.Controls.AddRange({Pic, Log})
        ' The combo lists every value of SizeModeEnum, so the selected item can be cast straight
        ' back and given to Pic.SizeMode.
        Dim modes As New ComboBox With {.Location = New Point(10, 220), .DropDownStyle = ComboBoxStyle.DropDownList, .DataSource = [Enum].GetValues(GetType(PictureBoxFlash.PictureBoxFlash.SizeModeEnum))}
        AddHandler modes.SelectedIndexChanged, Sub() Pic.SizeMode = CType(modes.SelectedItem, PictureBoxFlash.PictureBoxFlash.SizeModeEnum)
        ' CheckedChanged is attached after Checked is set in the initializer, so the starting
        ' check marks do not by themselves set FlashIn or AnimationLoop on Pic.
        Dim flash As New CheckBox With {.Text = "FlashIn", .Checked = True, .Location = New Point(10, 250)}
        AddHandler flash.CheckedChanged, Sub() Pic.FlashIn = flash.Checked
        Dim looping As New CheckBox With {.Text = "AnimationLoop", .AutoSize = True, .Checked = True, .Location = New Point(10, 280)}
        AddHandler looping.CheckedChanged, Sub() Pic.AnimationLoop = looping.Checked
        frm.Controls.AddRange({modes, flash, looping})

        ' The bitmaps are drawn at 64 by 64, the list's ImageSize. As i goes from 1 to 4, red runs
        ' 60, 120, 180, 240 and blue runs 160, 120, 80, 40.
        Dim list As New ImageList With {.ImageSize = New Size(64, 64)}
        For i As Integer = 1 To 4
            list.Images.Add(Picture(CStr(i), Color.FromArgb(60 * i, 80, 200 - 40 * i), 64, 64))
        Next
        Dim folder As String = Path.Combine(Path.GetTempPath(), "PictureBoxFlashExample")
        ' CreateDirectory does nothing when the folder already exists, and Save writes image1.png
        ' to image3.png over the files of an earlier run.
        Directory.CreateDirectory(folder)
        For i As Integer = 1 To 3
            Picture("F" & i, Color.FromArgb(200, 50 * i, 50), 120, 80).Save(Path.Combine(folder, "image" & i & ".png"))
        Next
        Pic.ImageListAnimation = list
        Pic.AnimationDelay = 700

        Add(frm, "Wide image", 10, Sub() Pic.Image = Picture("Wide", Color.DarkBlue, 240, 120))
        Add(frm, "Tall image", 40, Sub() Pic.Image = Picture("Tall", Color.DarkGreen, 100, 180))
        ' Each play button stops any running animation before it changes ImagesForAnimation, and
        ' only then starts play from the new source.
        Add(frm, "Play ImageList", 80, Sub()
                                           Pic.StopAnimation()
                                           Pic.ImagesForAnimation = PictureBoxFlash.PictureBoxFlash.ImagesForAnimationEnum.fromImageList
                                           Pic.PlayAnimation()
                                       End Sub)
        Add(frm, "Play folder", 110, Sub()
                                         Pic.StopAnimation()
                                         Pic.ImagesForAnimation = PictureBoxFlash.PictureBoxFlash.ImagesForAnimationEnum.fromImageFolder
                                         ' The folder is given after the source kind is switched
                                         ' and before PlayAnimation is called.
                                         Pic.ImageFolderAnimation = folder
                                         Pic.PlayAnimation()
                                     End Sub)
        Add(frm, "Pause", 140, Sub() Pic.PauseAnimation())
        ' Resume is the same PlayAnimation call the play buttons make, but without the
        ' StopAnimation before it.
        Add(frm, "Resume", 170, Sub() Pic.PlayAnimation())
        Add(frm, "Stop", 200, Sub() Pic.StopAnimation())

        ' The handlers only add the event's name to Log, so the list shows the order in which Pic
        ' raises its events.
        AddHandler Pic.OnStartAnimation, Sub() Log.Items.Add("OnStartAnimation")
        AddHandler Pic.OnPausedAnimation, Sub() Log.Items.Add("OnPausedAnimation")
        AddHandler Pic.OnStartAfterPausedAnimation, Sub() Log.Items.Add("OnStartAfterPausedAnimation")
        AddHandler Pic.OnStopAnimation, Sub() Log.Items.Add("OnStopAnimation")
        AddHandler Pic.OnImageChanged, Sub()
                                           Log.Items.Add("OnImageChanged")
                                           ' Setting TopIndex to the last item keeps the newest
                                           ' entry in view as the list grows.
                                           Log.TopIndex = Log.Items.Count - 1
                                       End Sub
        Application.Run(frm)
    End Sub

End Module
