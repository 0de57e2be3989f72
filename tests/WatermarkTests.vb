''' <summary>
''' Tests the watermark: drawing a mark onto a bitmap, the run that applies it, and the
''' Form_WaterMark dialog with its preview window FM_見本 and the sample browser FM_見本Files, driven by
''' the keys of those windows. The constructor empties the watermark folder, so a mark exists only
''' once Mark writes and selects one, and the last test sees an empty folder. Colours are checked at
''' chosen pixels: the opaque red mark against white or SteelBlue images, with Reddish allowing for
''' blending.
''' </summary>
Public Class WatermarkTests
    Inherits UITest

    ''' <summary>
    ''' Runs after the base constructor; with no files here the dialog reports that no mark exists.
    ''' </summary>
    Public Sub New()
        For Each f As String In Directory.GetFiles(Module1.Folder_watermark)
            File.Delete(f)
        Next
    End Sub

    ''' <summary>
    ''' An opaque red 10×10 mark in watermark/, chosen in the settings.
    ''' </summary>
    Private Sub Mark()
        ' Opaque red, so any pixel the mark covers turns clearly red whatever the opacity blend.
        Using bmp As New Bitmap(10, 10), g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.Red)
            bmp.Save(Path.Combine(Module1.Folder_watermark, "mark.png"), Imaging.ImageFormat.Png)
        End Using
        Settings.mrkFileName = "mark.png"
    End Sub

    Private Function Reddish(c As Color) As Boolean
        ' Allows for blending: red above 150 and stronger than both other channels.
        Return c.R > 150 AndAlso c.R > c.G AndAlso c.R > c.B
    End Function

    Private Function White(w As Integer, h As Integer) As Bitmap
        ' The caller owns and disposes the bitmap.
        Dim bmp As New Bitmap(w, h)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
        End Using
        Return bmp
    End Function

    <Fact>
    Public Sub MarkIsDrawnAtItsSizeOpacityAndPlace()
        ' With no mark chosen the image is left as it was.
        Using img As Bitmap = White(200, 100)
            Main.Mark見本からの処理(img)
            Assert.Equal(Color.White.ToArgb(), img.GetPixel(150, 80).ToArgb())
        End Using
        Mark()
        ' 10 percent of the 200-pixel width makes the mark 20×20; horizontal 100 and vertical 0
        ' put it in the top right corner, x 180–199 and y 0–19, so (190,10) is inside while
        ' (177,10) and (190,22) lie just outside.
        Settings.mrkサイズ率 = 10
        ' At 50 percent, red over white gives R 255 and G about 255 × 0.5 ≈ 128, hence the range
        ' 120–135.
        Settings.mrk表示率 = 50
        Settings.mrk位置率横 = 100
        Settings.mrk位置率縦 = 0
        Using img As Bitmap = White(200, 100)
            Main.Mark見本からの処理(img)
            Dim c As Color = img.GetPixel(190, 10)
            Assert.Equal(255, c.R)
            Assert.InRange(c.G, 120, 135)
            Assert.Equal(Color.White.ToArgb(), img.GetPixel(177, 10).ToArgb())
            Assert.Equal(Color.White.ToArgb(), img.GetPixel(190, 22).ToArgb())
        End Using
        ' The run draws it only with the watermark box on.
        MakeImage(Path.Combine(Dir, "src"), "a.png", 200, 100, Imaging.ImageFormat.Png)
        ' The source is a SteelBlue 200×100 image; after the run its corner away from the mark
        ' must still be SteelBlue.
        Main.ComboBox対象folder.Text = Path.Combine(Dir, "src")
        Main.ComboBox保存folder.Text = Directory.CreateDirectory(Path.Combine(Dir, "dst")).FullName
        Main.CheckBoxWatermark.Checked = True
        Main.Button実行.PerformClick()
        Using img As New Bitmap(Path.Combine(Dir, "dst", "a.png"))
            Assert.True(Reddish(img.GetPixel(190, 10)))
            Assert.Equal(Color.SteelBlue.ToArgb(), img.GetPixel(150, 80).ToArgb())
        End Using
    End Sub

    ''' <summary>
    ''' Wait lets the program's pending messages and timers open the dialog and its preview; Single
    ''' fails if none or more than one dialog is open.
    ''' </summary>
    Private Function OpenDialog() As Form_WaterMark
        Main.ButtonWatermark.PerformClick()
        Wait(300)
        Return Application.OpenForms.OfType(Of Form_WaterMark).Single()
    End Function

    <Fact>
    Public Sub DialogOpensOnceWithAPreviewThatFollowsEachChange()
        Mark()
        Settings.mrk位置率横 = 0
        Settings.mrk位置率縦 = 0
        ' Before a target folder is set there is no sample image, since the base clears
        ' サンプル画像path, and the button opens nothing.
        Main.ButtonWatermark.PerformClick()
        Assert.Empty(Application.OpenForms.OfType(Of Form_WaterMark))
        MakeImage(Dir, "s.png", 200, 100, Imaging.ImageFormat.Png)
        Main.ComboBox対象folder.Text = Dir
        Dim dlg As Form_WaterMark = OpenDialog()
        ' A second click while it is open must not open another dialog.
        Main.ButtonWatermark.PerformClick()
        Assert.Single(Application.OpenForms.OfType(Of Form_WaterMark))
        Assert.True(Main.FormWaterMark_isOpen)
        Assert.Same(dlg, Module1.FM_見本.Owner)
        ' With both positions at 0 the mark sits top left on the 200×100 sample: (5,5) is red and
        ' the far corner (195,95) SteelBlue.
        Dim preview As Bitmap = CType(Module1.FM_見本.PictureBox1.Image, Bitmap)
        Assert.True(Reddish(preview.GetPixel(5, 5)))
        Assert.Equal(Color.SteelBlue.ToArgb(), preview.GetPixel(195, 95).ToArgb())
        dlg.Numericマーク位置横.Value = 100
        dlg.Numericマーク位置縦.Value = 100
        ' Time for the preview to be redrawn after the numbers change; at 100/100 the mark has
        ' moved to the bottom right.
        Wait(300)
        preview = CType(Module1.FM_見本.PictureBox1.Image, Bitmap)
        Assert.True(Reddish(preview.GetPixel(195, 95)))
        Assert.Equal(Color.SteelBlue.ToArgb(), preview.GetPixel(5, 5).ToArgb())
        ' C on the preview closes the dialog with it.
        Press(Module1.FM_見本, Keys.C)
        Wait(100)
        Assert.True(dlg.IsDisposed)
        Assert.False(Main.FormWaterMark_isOpen)
        Assert.False(Module1.FM_見本isOpen)
    End Sub

    <Fact>
    Public Sub ArrowBoxAndPositionNumbersFollowEachOther()
        Mark()
        MakeImage(Dir, "s.png", 20, 10, Imaging.ImageFormat.Png)
        Main.ComboBox対象folder.Text = Dir
        Dim dlg As Form_WaterMark = OpenDialog()
        ' Each row pairs percentages with the arrow the combo shows; 50/50 is the centre, ×.
        For Each c In {New With {.h = 0, .v = 0, .a = "↖"}, New With {.h = 50, .v = 0, .a = "↑"}, New With {.h = 100, .v = 50, .a = "→"},
                       New With {.h = 50, .v = 50, .a = "×"}, New With {.h = 0, .v = 100, .a = "↙"}, New With {.h = 100, .v = 100, .a = "↘"}}
            dlg.Numericマーク位置横.Value = c.h
            dlg.Numericマーク位置縦.Value = c.v
            Assert.Equal(c.a, dlg.ComboBox位置.Text)
            ' 30/70 matches no arrow, so the pick below must move both numbers back to the row's
            ' values.
            dlg.Numericマーク位置横.Value = 30
            dlg.Numericマーク位置縦.Value = 70
            dlg.ComboBox位置.SelectedIndex = -1
            ' The pick is made with the combo focused, as a user's would be, and OK takes focus
            ' back before the next row.
            dlg.ComboBox位置.Focus()
            Application.DoEvents()
            dlg.ComboBox位置.SelectedItem = c.a
            Assert.Equal({c.h, c.v}, {Settings.mrk位置率横, Settings.mrk位置率縦})
            dlg.Button_OK.Focus()
            Application.DoEvents()
        Next
    End Sub

    <Fact>
    Public Sub SampleBrowserPicksImagesAndFoldersAndTheTargetFollows()
        Mark()
        ' Folder a holds two images, b one and c none, so the widths 20, 30 and 40 tell which
        ' image is shown.
        Dim a As String = Path.Combine(Dir, "a")
        MakeImage(a, "1.png", 20, 10, Imaging.ImageFormat.Png)
        MakeImage(a, "2.png", 30, 10, Imaging.ImageFormat.Png)
        Dim b As String = Path.Combine(Dir, "b")
        MakeImage(b, "3.png", 40, 10, Imaging.ImageFormat.Png)
        Directory.CreateDirectory(Path.Combine(Dir, "c"))
        Main.ComboBox対象folder.Text = a
        Dim dlg As Form_WaterMark = OpenDialog()
        dlg.Button見本変更.PerformClick()
        Dim files As Form_見本Files = Module1.FM_見本Files
        ' The first list entry is skipped; the rest are compared after sorting, since their order
        ' is not assumed.
        Dim listed As String() = files.ListBox1.Items.Cast(Of String).Skip(1).ToArray()
        Assert.Equal({"1.png", "2.png"}, listed.OrderBy(Function(x) x))
        ' D and E step through the images, wrapping; the sample and the preview follow.
        Dim i As Integer = Array.IndexOf(listed, Path.GetFileName(Module1.サンプル画像path))
        Dim other As String = listed(1 - i)
        Press(files, Keys.D)
        Assert.Equal(Path.Combine(a, other), Module1.サンプル画像path)
        Assert.Equal(If(other = "2.png", 30, 20), Module1.FM_見本.PictureBox1.Image.Width)
        Press(files, Keys.D)
        Assert.Equal(Path.Combine(a, listed(i)), Module1.サンプル画像path)
        ' Back at listed(i), E wraps to the other image, and the main window's picture shows it as
        ' well.
        Press(files, Keys.E)
        Assert.Equal(If(other = "2.png", 30, 20), Main.PictureBox1.Image.Width)
        ' S goes to the next sister folder with images; its first image is the sample and the
        ' main window's target follows.
        Press(files, Keys.S)
        Assert.Equal(b, Main.ComboBox対象folder.Text)
        Assert.Equal(40, Module1.FM_見本.PictureBox1.Image.Width)
        ' W goes back to the previous sister folder with images.
        Press(files, Keys.W)
        Assert.Equal(a, Main.ComboBox対象folder.Text)
        ' A lists the parent, which holds only folders: the target stays.
        Press(files, Keys.A)
        ' Folders are listed with a ➡ mark in front of the name.
        Assert.Equal({" ➡ a", " ➡ b", " ➡ c"}, files.ListBox1.Items.Cast(Of String).Skip(1).OrderBy(Function(x) x))
        Assert.Equal(a, Main.ComboBox対象folder.Text)
        ' E there stays in that folder; in a folder picked in the dialog, D shows the first image.
        Press(files, Keys.E)
        Assert.Equal(Path.GetFileName(Dir), files.Text)
        ' WhenShown(Of Form) takes the next modal window of any type, here the folder browser that
        ' C opens; it picks b and confirms.
        WhenShown(Of Form)(Sub(f)
                               files.FolderBrowserDialog1.SelectedPath = b
                               f.DialogResult = DialogResult.OK
                           End Sub)
        Press(files, Keys.C)
        Press(files, Keys.D)
        ' D in the picked folder b shows its only image, 3.png.
        Assert.Equal(Path.Combine(b, "3.png"), Module1.サンプル画像path)
        ' G saves the sample alone.
        Main.ComboBox保存folder.Text = Path.Combine(Dir, "c")
        ' The save dialog is confirmed as shown; the copy lands in c, the save folder.
        WhenShown(Of Form_画像保存)(Sub(f) f.OK_Button1.PerformClick())
        Press(files, Keys.G)
        Assert.True(File.Exists(Path.Combine(Dir, "c", Path.GetFileName(Module1.サンプル画像path))))
    End Sub

    <Fact>
    Public Sub WithoutMarksTheDialogSaysSoAndStillWorks()
        MakeImage(Dir, "s.png", 20, 10, Imaging.ImageFormat.Png)
        Main.ComboBox対象folder.Text = Dir
        ' The warning box about the empty watermark folder opens with the dialog, so its answer is
        ' queued before OpenDialog.
        Answer(True)
        Dim dlg As Form_WaterMark = OpenDialog()
        Assert.Contains("watermarkフォルダに透過画像", Messages(0))
        ' Opacity 10 with no mark: the preview corner must still be the plain SteelBlue of the
        ' sample.
        dlg.NumericUpDown表示率.Value = 10
        Wait(300)
        Assert.Equal(Color.SteelBlue.ToArgb(), CType(Module1.FM_見本.PictureBox1.Image, Bitmap).GetPixel(19, 9).ToArgb())
        dlg.Button_OK.PerformClick()
        ' OK closes and disposes the dialog.
        Assert.True(dlg.IsDisposed)
    End Sub
End Class
