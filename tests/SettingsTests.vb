''' <summary>
''' Drives the named-setting features through the main window and its dialogs: saving the window's
''' values to a file in the settings folder, loading and deleting them in Form_設定呼出, writing a bat
''' file from Form_bat作成, and starting the program with a setting name and flags. Every dialog
''' answer is queued with Answer or WhenShown before the click that opens it, because the modal
''' dialog holds the click until the base class's timer answers it in queue order. A dialog nobody
''' queued for is closed after about five seconds and reported, which fails the test when the base
''' disposes.
''' </summary>
Public Class SettingsTests
    Inherits UITest

    ''' <summary>
    ''' Full path of a setting named name: the settings folder plus the name and the setting
    ''' extension, which the trash test shows to be .gacopy.
    ''' </summary>
    Private Function SettingFile(name As String) As String
        Return Path.Combine(Module1.Folder_settings, name & Module1.設定拡張子)
    End Function

    ''' <summary>
    ''' Runs after the base constructor has shown the main window; emptying the settings folder
    ''' makes the load dialog list only what a test writes, so the list can be compared whole.
    ''' </summary>
    Public Sub New()
        For Each f As String In Directory.GetFiles(Module1.Folder_settings)
            File.Delete(f)
        Next
    End Sub

    <Fact>
    Public Sub SaveWritesEachRunValueAfterAskingAndAnEmptyNameSavesNothing()
        ' With the name box empty no dialog may open: none is queued, so one would be reported by
        ' the base timer, and the folder must stay empty.
        Main.Button設定保存.PerformClick()
        Assert.Empty(Directory.GetFiles(Module1.Folder_settings))
        Main.TextBox設定名.Text = "s1"
        Main.ComboBoxピクセル.Text = "640"
        Main.CheckBoxWatermark.Checked = True
        Settings.fd接頭 = "F"
        ' Queued before the click, since PerformClick returns only once the modal confirmation has
        ' been answered.
        Answer(True)
        Main.Button設定保存.PerformClick()
        ' Messages keeps each answered box as title:text, so this is the confirmation for the new
        ' name s1.
        Assert.Equal("設定保存確認:s1", Messages(0))
        ' RemoveEmptyEntries drops the empty piece after the last CRLF, so the count below is of
        ' value lines only.
        Dim lines As String() = File.ReadAllText(SettingFile("s1")).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Contains("ピクセル=640", lines)
        Assert.Contains("mrk有効=True", lines)
        Assert.Contains("fd接頭=F", lines)
        ' The position arrow was never touched, so values left at their defaults are written too.
        Assert.Contains("mrk位置=↘", lines)
        ' The folder number is left out, so it keeps counting from run to run.
        Assert.Equal(20, lines.Length)
        Assert.DoesNotContain(lines, Function(l) l.StartsWith("fd開始番号="))
        ' An existing name is asked about differently, and a no keeps the file.
        Main.ComboBoxピクセル.Text = "320"
        ' The first click, on a name that already exists, gets No and must leave the file at 640;
        ' the second gets Yes.
        Answer(False, True)
        Main.Button設定保存.PerformClick()
        Assert.Contains("ピクセル=640", File.ReadAllText(SettingFile("s1")))
        Main.Button設定保存.PerformClick()
        ' Index 1 is the box answered No; the Yes box's text goes to index 2 and is not checked.
        Assert.StartsWith("更新:s1", Messages(1))
        Assert.Contains("ピクセル=320", File.ReadAllText(SettingFile("s1")))
    End Sub

    <Fact>
    Public Sub LoadReadsTheChosenSettingIntoTheWindow()
        ' The file is written by hand; its 設定名=x line does not win, as the name box ends up
        ' showing the file name s2.
        File.WriteAllText(SettingFile("s2"), "ピクセル=1024" & vbCrLf & "拡大=True" & vbCrLf & "ff開始番号=9" & vbCrLf & "設定名=x" & vbCrLf)
        ' Queued before the click below; the list shows setting names without the extension.
        WhenShown(Of Form_設定呼出)(Sub(f)
                                       Assert.Equal({"s2"}, f.ListBox1.Items.Cast(Of String))
                                       f.ListBox1.SelectedItem = "s2"
                                       f.Button設定呼出.PerformClick()
                                   End Sub)
        Main.Button設定呼出.PerformClick()
        Assert.Equal("1024", Main.ComboBoxピクセル.Text)
        Assert.True(Main.CheckBox拡大.Checked)
        Assert.Equal(9, Settings.ff開始番号)
        Assert.Equal("s2", Main.TextBox設定名.Text)
        ' Closed without a choice, the dialog loads nothing.
        Settings.ピクセル = "800"
        WhenShown(Of Form_設定呼出)(Sub(f) f.Close())
        Main.Button設定呼出.PerformClick()
        Assert.Equal("800", Settings.ピクセル)
    End Sub

    <Fact>
    Public Sub DeleteSendsTheSettingToTheTrash()
        ' Points the freedesktop trash at Dir, so the deleted file lands in Dir/Trash/files with a
        ' .trashinfo entry in Dir/Trash/info; the variable is cleared once the click returns.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Dir)
        File.WriteAllText(SettingFile("s3"), "ピクセル=1")
        WhenShown(Of Form_設定呼出)(Sub(f)
                                       f.ListBox1.SelectedItem = "s3"
                                       ' Deleting asks first; the Answer queued below comes after
                                       ' this dialog in the queue, and because act runs after the
                                       ' timer tick, the timer can answer that box while act waits
                                       ' in PerformClick.
                                       f.Button削除.PerformClick()
                                       Assert.Empty(f.ListBox1.Items)
                                       Assert.False(f.Button削除.Visible)
                                       f.Close()
                                   End Sub)
        Answer(True)
        Main.Button設定呼出.PerformClick()
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Nothing)
        Assert.False(File.Exists(SettingFile("s3")))
        Assert.Equal("ピクセル=1", File.ReadAllText(Path.Combine(Dir, "Trash", "files", "s3.gacopy")))
        ' The trashinfo Path line holds the setting's full path, escaped as a URI.
        Assert.Contains("Path=" & Uri.EscapeUriString(SettingFile("s3")), File.ReadAllText(Path.Combine(Dir, "Trash", "info", "s3.gacopy.trashinfo")))
    End Sub

    <Fact>
    Public Sub BatFileCallsTheExeWithTheSettingAndFlags()
        ' A name with a space checks the quoting in the bat line; the file's content does not
        ' matter here.
        File.WriteAllText(SettingFile("s 4"), "")
        WhenShown(Of Form_設定呼出)(Sub(f)
                                       f.ListBox1.SelectedItem = "s 4"
                                       f.Button_bat作成.PerformClick()
                                       f.Close()
                                   End Sub)
        ' Queued second, so it is answered after the load dialog whose button leads to it.
        WhenShown(Of Form_bat作成)(Sub(f)
                                      Assert.Equal("s 4", f.TextBox作成ファイル名.Text)
                                      f.TextBox作成フォルダ.Text = Dir
                                      f.CheckBoxB.Checked = True
                                      f.CheckBox起動後即実行.Checked = True
                                      f.Button_バッチファイル作成.PerformClick()
                                      f.Close()
                                  End Sub)
        Main.Button設定呼出.PerformClick()
        ' The whole file is one call line: the exe path and the setting name each in quotes, then
        ' the two checked boxes as the flags b and j.
        Assert.Equal("call """ & Application.ExecutablePath & """ ""s 4"" /bj", File.ReadAllText(Path.Combine(Dir, "s 4.bat")))
    End Sub

    <Fact>
    Public Sub CommandLineOfTheBatLoadsRunsAndClosesAndTheFolderNumberCountsOn()
        ' Runs the real program twice as its own process; HOME in Dir keeps its user.config there,
        ' and the setting t sits in the settings folder beside the copied exe.
        Dim src As String = Path.Combine(Dir, "src")
        MakeImage(src, "a.png", 300, 100, Imaging.ImageFormat.Png)
        Directory.CreateDirectory(Path.Combine(Dir, "app", "settings"))
        ' Source folder, destination, 30 pixels, and numbered subfolders starting at 1.
        File.WriteAllText(Path.Combine(Dir, "app", "settings", "t.gacopy"), "対象folder=" & src & vbCrLf & "保存folder=" & Path.Combine(Dir, "dst") & vbCrLf & "ピクセル=30" & vbCrLf & "fd連番名化=True" & vbCrLf & "fd開始番号=1" & vbCrLf)
        Directory.CreateDirectory(Path.Combine(Dir, "dst"))
        For Each start As Integer In {1, 2}
            ' Each start must end by itself within a minute; a hung process is killed so the
            ' assertion fails instead of the run hanging.
            Using p As Diagnostics.Process = StartProgram("""t"" /jx")
                Dim ended As Boolean = p.WaitForExit(60000)
                If ended = False Then p.Kill()
                Assert.True(ended)
            End Using
        Next
        ' The second start reads user.config as the first one saved it at its close: fd開始番号, changed by
        ' the run, and fd書式, left at its default, both came back; the setting does not set the number back.
        Assert.Equal({"001", "002"}, Directory.GetDirectories(Path.Combine(Dir, "dst")).Select(Function(d) Path.GetFileName(d)).OrderBy(Function(d) d))
        ' The 300×100 source, scaled to 30 pixels wide, keeps its proportion: 100 × 30/300 = 10
        ' high.
        Using img As New Bitmap(Path.Combine(Dir, "dst", "002", "a.png"))
            Assert.Equal(New Size(30, 10), img.Size)
        End Using
    End Sub

    <Fact>
    Public Sub MissingSettingIsReportedAndTheFlagStillApplies()
        ' The main window is disposed so that the default instance below is made afresh, with 起動引数
        ' set on it before Show.
        Main.Dispose()
        Dim fm As Form画像一括copy = 画像一括縮小.My.MyProject.Forms.Form画像一括copy
        fm.起動引数 = {"nothere", "/t"}
        Answer(True)
        fm.Show()
        ' The missing setting is named in a box, answered by the queued OK; the settings keep
        ' their default 800 while /t still puts the window on top.
        Assert.Contains("nothere.gacopy", Messages(0))
        Assert.Equal("800", Settings.ピクセル)
        Assert.True(fm.TopMost)
    End Sub
End Class
