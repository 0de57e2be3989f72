''' <summary>
''' Runs the batch shrink on images made in Src and saved to Dst, and checks file names, sizes,
''' formats and the messages that were shown. Folders sets the three combo boxes, and their bindings
''' carry the values into the settings that the run reads. Questions asked during a run take their
''' replies from the queued Answer values in order, one reply per message.
''' </summary>
Public Class RunTests
    Inherits UITest

    Private ReadOnly Src As String = Path.Combine(Dir, "src")
    Private ReadOnly Dst As String = Path.Combine(Dir, "dst")

    ''' <summary>
    ''' The save folder must already exist, or the run would stop to ask whether to create it.
    ''' </summary>
    Private Sub Folders(Optional pixel As String = "200")
        Directory.CreateDirectory(Dst)
        Main.ComboBox対象folder.Text = Src
        Main.ComboBox保存folder.Text = Dst
        Main.ComboBoxピクセル.Text = pixel
    End Sub

    Private Function SizeOf(p As String) As Size
        Using img As Image = Image.FromFile(p)
            Return img.Size
        End Using
    End Function

    <Fact>
    Public Sub RunShrinksEveryImageIntoTheSaveFolderInItsOwnFormat()
        Dim png As String = MakeImage(Src, "wide.png", 1000, 500, Imaging.ImageFormat.Png)
        MakeImage(Src, "tall.jpg", 400, 800, Imaging.ImageFormat.Jpeg)
        MakeImage(Src, "small.gif", 100, 50, Imaging.ImageFormat.Gif)
        File.WriteAllText(Path.Combine(Src, "note.txt"), "x")
        ' note.txt is left out by its extension and .hidden.bmp by its hidden attribute, so only
        ' three images are expected.
        MakeImage(Src, ".hidden.bmp", 10, 10, Imaging.ImageFormat.Bmp)
        Dim before As Byte() = File.ReadAllBytes(png)
        Folders()
        Main.Button実行.PerformClick()
        Assert.Equal({"small.gif", "tall.jpg", "wide.png"}, Directory.GetFiles(Dst).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
        ' 200/1000 gives a ratio of 0.2, so the result is 200×100. tall.jpg gives 200/800 = 0.25,
        ' so 100×200. For small.gif, 200/100 = 2 is capped at 1, so it stays 100×50.
        Assert.Equal(New Size(200, 100), SizeOf(Path.Combine(Dst, "wide.png")))
        Assert.Equal(New Size(100, 200), SizeOf(Path.Combine(Dst, "tall.jpg")))
        Assert.Equal(New Size(100, 50), SizeOf(Path.Combine(Dst, "small.gif")))
        Using img As Image = Image.FromFile(Path.Combine(Dst, "tall.jpg"))
            Assert.Equal(Imaging.ImageFormat.Jpeg, img.RawFormat)
        End Using
        ' The source is read from a copy of its bytes and is never written, so its bytes stay the
        ' same.
        Assert.Equal(before, File.ReadAllBytes(png))
        ' The corners and edges of a result are as opaque as the source.
        Using img As New Bitmap(Path.Combine(Dst, "wide.png"))
            ' Each corner and the middle of two edges are checked. The mirrored texture fill keeps
            ' these pixels fully opaque.
            For Each p As Point In {New Point(0, 0), New Point(199, 99), New Point(100, 0), New Point(0, 50)}
                Assert.Equal(255, img.GetPixel(p.X, p.Y).A)
            Next
        End Using
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub EnlargeBoxAlsoEnlargesSmallImagesAndNamesTheButton()
        MakeImage(Src, "small.png", 100, 50, Imaging.ImageFormat.Png)
        Folders()
        Assert.Equal("縮小", Main.Button実行.Text)
        Main.CheckBox拡大.Checked = True
        Assert.Equal("縮小拡大", Main.Button実行.Text)
        Main.Button実行.PerformClick()
        ' With enlarging on, the ratio of 2 is not capped, so 100×50 becomes 200×100.
        Assert.Equal(New Size(200, 100), SizeOf(Path.Combine(Dst, "small.png")))
    End Sub

    <Fact>
    Public Sub NumberingNamesFilesAndMakesANewFolderEachRun()
        MakeImage(Src, "b.png", 10, 10, Imaging.ImageFormat.Png)
        MakeImage(Src, "a.jpg", 10, 10, Imaging.ImageFormat.Jpeg)
        Folders()
        Settings.ff書式 = "000"
        Settings.ff接頭 = "p"
        Settings.ff開始番号 = 5
        Settings.fd書式 = "00"
        Settings.fd接頭 = "run"
        Main.CheckBoxFile連番.Checked = True
        Main.CheckBoxFolder連番.Checked = True
        Main.Button実行.PerformClick()
        Main.Button実行.PerformClick()
        ' Sorting puts a.jpg before b.png, so they take numbers 5 and 6. Each run makes a new
        ' numbered folder, run01 and then run02.
        Assert.Equal({"p005.jpg", "p006.png"}, Directory.GetFiles(Path.Combine(Dst, "run01")).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
        Assert.Equal(2, Directory.GetFiles(Path.Combine(Dst, "run02")).Length)
        ' Each run adds one to the folder number, so two runs starting from 1 leave 3. The file
        ' number is counted only locally, so it stays at 5.
        Assert.Equal(3, Settings.fd開始番号)
        Assert.Equal(5, Settings.ff開始番号)
    End Sub

    <Fact>
    Public Sub RefusalsSayWhyAndWriteNothing()
        MakeImage(Src, "a.png", 10, 10, Imaging.ImageFormat.Png)
        Folders("abc")
        ' The first four replies close the four refusals. The fifth, False, declines creating the
        ' missing "new" folder.
        Answer(True, True, True, True, False)
        ' The order of the checks decides which message comes first: the pixel text, then the save
        ' folder, then same-folder, then the target folder, then creation.
        Main.Button実行.PerformClick()
        Main.ComboBoxピクセル.Text = "100"
        Main.ComboBox保存folder.Text = ""
        Main.Button実行.PerformClick()
        Main.ComboBox保存folder.Text = Src
        Main.Button実行.PerformClick()
        Main.ComboBox対象folder.Text = Path.Combine(Dir, "none")
        Main.Button実行.PerformClick()
        Main.ComboBox対象folder.Text = Src
        Main.ComboBox保存folder.Text = Path.Combine(Dir, "new")
        Main.Button実行.PerformClick()
        Assert.Equal(5, Messages.Count)
        Assert.StartsWith("縮小ピクセルリスト:abc", Messages(0))
        Assert.StartsWith("縮小: 保存フォルダが存在しません", Messages(1))
        Assert.Contains("対象フォルダと保存フォルダは別にして下さい", Messages(2))
        Assert.Contains("対象フォルダが存在しません", Messages(3))
        Assert.StartsWith("作成:", Messages(4))
        Assert.False(Directory.Exists(Path.Combine(Dir, "new")))
        ' Nothing was written, so Src still holds only its one image.
        Assert.Single(Directory.GetFiles(Src))
        ' OK creates the missing save folder and the run goes on.
        Answer(True)
        Main.Button実行.PerformClick()
        Assert.True(File.Exists(Path.Combine(Dir, "new", "a.png")))
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub RunStopsAfterTheCurrentImageWhenAskedByButtonOrClose(byClose As Boolean)
        For i As Integer = 1 To 6
            MakeImage(Src, i & ".png", 600, 600, Imaging.ImageFormat.Png)
        Next
        Folders()
        Dim text As String = ""
        ' Queued now, the press comes at the run's first look at the window's messages, after one image.
        Main.BeginInvoke(New MethodInvoker(Sub()
                                               text = Main.Button実行.Text
                                               If byClose Then Main.Close() Else Main.Button実行.PerformClick()
                                           End Sub))
        Answer(True)
        ' Stopping by the button also shows a closing message, which takes a second reply.
        ' Stopping by closing the window shows none.
        If byClose = False Then Answer(True)
        Main.Button実行.PerformClick()
        Assert.Equal("中断する", text)
        Assert.Single(Directory.GetFiles(Dst))
        Assert.StartsWith(If(byClose, "終了確認:", "中断する:") & "実行中です", Messages(0))
        If byClose Then
            ' The close was cancelled during the run. The close request then makes the run close
            ' the window once the loop ends.
            Assert.True(Main.IsDisposed)
        Else
            Assert.Equal("中断する:処理を中断しました", Messages(1))
            Assert.Equal("縮小", Main.Button実行.Text)
        End If
    End Sub

    <Fact>
    Public Sub SampleIsSavedAloneUnderTheTypedNameAndReplacedOnlyAfterAYes()
        MakeImage(Src, "pic.png", 400, 100, Imaging.ImageFormat.Png)
        Folders()
        WhenShown(Of Form_画像保存)(Sub(f)
                                       Assert.Equal("pic", f.名前TextBox.Text)
                                       Assert.Equal(".png", f.Label拡張子.Text)
                                       f.名前TextBox.Text = "one"
                                       f.OK_Button1.PerformClick()
                                   End Sub)
        Main.個別画像保存()
        Dim saved As String = Path.Combine(Dst, "one.png")
        ' 200/400 gives a ratio of 0.5, so pic.png at 400×100 is saved as 200×50.
        Assert.Equal(New Size(200, 50), SizeOf(saved))
        ' An existing file is kept after a no and replaced after a yes.
        Main.ComboBoxピクセル.Text = "100"
        For Each yes As Boolean In {False, True}
            WhenShown(Of Form_画像保存)(Sub(f)
                                           f.名前TextBox.Text = "one"
                                           f.OK_Button1.PerformClick()
                                       End Sub)
            Answer(yes)
            Main.個別画像保存()
            ' At 100 pixels the ratio is 0.25. A no keeps the earlier file at width 200, and a yes
            ' replaces it with one 100 wide.
            Assert.Equal(If(yes, 100, 200), SizeOf(saved).Width)
        Next
        ' With file numbering on, the name is built from the number box; Cancel saves nothing.
        Main.CheckBoxFile連番.Checked = True
        Settings.ff開始番号 = 7
        WhenShown(Of Form_画像保存)(Sub(f)
                                       Assert.Equal("007", f.名前TextBox.Text)
                                       f.NumericUpDown1.Value = 8
                                       Assert.Equal("008", f.名前TextBox.Text)
                                       f.Cancel_Button1.PerformClick()
                                   End Sub)
        Main.個別画像保存()
        ' Cancel saves nothing, so one.png is still the only file.
        Assert.Single(Directory.GetFiles(Dst))
    End Sub
End Class
