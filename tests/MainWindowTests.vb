''' <summary>
''' Drives the main window through the shared UI test base, which supplies the scratch folder Dir,
''' the window Main, its Settings, the captured Messages and the queued Answer and WhenShown
''' replies. Each test sets a control's text or clicks it and then checks the bound setting, the
''' sample image or the messages that were shown.
''' </summary>
Public Class MainWindowTests
    Inherits UITest

    <Fact>
    Public Sub ProgramStartsWithItsFoldersBesideTheExe()
        Using p As Diagnostics.Process = StartProgram("")
            ' The program is given up to 30 seconds to create its settings folder. One more second
            ' then shows that it is still running and has not failed during startup.
            Dim t As Date = Now.AddSeconds(30)
            Do Until Directory.Exists(Path.Combine(Dir, "app", "settings")) OrElse Now > t
                Threading.Thread.Sleep(100)
            Loop
            Threading.Thread.Sleep(1000)
            Dim running As Boolean = Not p.HasExited
            If running Then p.Kill()
            Assert.True(running)
        End Using
        Assert.True(Directory.Exists(Path.Combine(Dir, "app", "watermark")))
    End Sub

    <Fact>
    Public Sub TargetFolderTypedMakesItsFirstImageTheSample()
        MakeImage(Dir, "b.png", 40, 30, Imaging.ImageFormat.Png)
        Dim first As String = MakeImage(Dir, "a.jpg", 60, 20, Imaging.ImageFormat.Jpeg)
        ' The box's TextChanged event sets the sample. Images are taken in name order, so a.jpg
        ' (60 wide) comes before b.png even though b.png was made first.
        Main.ComboBox対象folder.Text = Dir
        Assert.Equal(Dir, Settings.対象folder)
        Assert.Equal(first, Module1.サンプル画像path)
        Assert.Equal(60, Main.PictureBox1.Image.Width)
        ' The sample is read from a copy, so the file is not locked.
        File.Delete(first)
    End Sub

    <Fact>
    Public Sub BrowsedFolderIsAddedToTheListAfterAYes()
        Dim other As String = Directory.CreateDirectory(Path.Combine(Dir, "save")).FullName
        Main.ComboBox保存folder.Text = other
        ' The folder browser returns OK without a change, because its start path is the box's
        ' text. The Answer then says yes to adding the folder to the list.
        WhenShown(Of Form)(Sub(f) f.DialogResult = DialogResult.OK)
        Answer(True)
        Main.Button保存folder参照.PerformClick()
        Assert.Equal(other, Settings.保存folder)
        Assert.Contains(other, Main.ComboBox保存folder.Items.Cast(Of String))
        ' A line break is added on both sides so the folder must match a whole line of the list,
        ' including the last one.
        Assert.Contains(other & vbCrLf, Settings.保存folderList & vbCrLf)
        ' A folder already in the list is not asked about again.
        WhenShown(Of Form)(Sub(f) f.DialogResult = DialogResult.OK)
        Main.Button保存folder参照.PerformClick()
        ' The folder is already among the items this time, so no question is asked and the first
        ' question stays the only message.
        Assert.Single(Messages)
        ' The folder opens in the file manager; a missing one is reported.
        Main.Button保存folder開く.PerformClick()
        Assert.Single(Messages)
        ' A missing folder or an empty box shows the path and the reason.
        For Each folder As String In {Path.Combine(Dir, "none"), ""}
            Main.ComboBox保存folder.Text = folder
            Answer(True)
            Main.Button保存folder開く.PerformClick()
            Assert.StartsWith("Process Start:" & folder & vbCrLf, Messages.Last())
            Dim reason As String = Messages.Last().Substring(("Process Start:" & folder & vbCrLf).Length)
            Assert.NotEqual("", reason)
            Assert.DoesNotContain(Dir, reason)
        Next
    End Sub

    <Fact>
    Public Sub ListsAreEditedAsTextAndKeepTheCurrentValue()
        WhenShown(Of Form_List編集)(Sub(f)
                                        Assert.Equal(Settings.ピクセルList, f.TextBox1.Text)
                                        ' Mono's TextBox ends a typed line with LF alone.
                                        f.TextBox1.Text = "100" & vbLf & vbCrLf & "200"
                                        f.Close()
                                    End Sub)
        Click(Main.Labelピクセル)
        Assert.Equal({"100", "200"}, Main.ComboBoxピクセル.Items.Cast(Of String))
        ' List読込 puts the earlier text back after the items are refilled, so "800" stays even
        ' though it is no longer in the list.
        Assert.Equal("800", Main.ComboBoxピクセル.Text)
        Assert.Equal("100" & vbCrLf & vbCrLf & "200", Settings.ピクセルList)
    End Sub

    <Fact>
    Public Sub DroppedImageBecomesTheSample()
        Dim img As String = MakeImage(Dir, "drop.gif", 30, 50, Imaging.ImageFormat.Gif)
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, {img}), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        Raise(Main, "OnDragEnter", e)
        Assert.Equal(DragDropEffects.Copy, e.Effect)
        Raise(Main, "OnDragDrop", e)
        Assert.Equal(img, Module1.サンプル画像path)
        Assert.Equal(50, Main.PictureBox1.Image.Height)
    End Sub

    <Fact>
    Public Sub NumberingDialogsOpenAndEditTheSharedFormatList()
        ' False selects the folder format, so the title starts with "Folder ". Clicking
        ' LabelFormat opens the list editor queued next.
        WhenShown(Of Form_File名連番指示)(Sub(f)
                                            Assert.StartsWith("Folder ", f.Text)
                                            Click(f.LabelFormat)
                                            Assert.Equal(2, f.combo書式.Items.Count)
                                            f.接頭文字.Text = "D"
                                            f.Close()
                                        End Sub)
        WhenShown(Of Form_List編集)(Sub(f)
                                        f.TextBox1.Text = "00" & vbCrLf & "yyyy_0"
                                        f.Close()
                                    End Sub)
        Main.ButtonFolder連番.PerformClick()
        Assert.Equal("D", Settings.fd接頭)
        ' The format list is shared: editing it from the folder dialog changes ff書式list.
        Assert.Equal("00" & vbCrLf & "yyyy_0", Settings.ff書式list)
        WhenShown(Of Form_File名連番指示)(Sub(f)
                                            Assert.StartsWith("File ", f.Text)
                                            ' The "D" given as the folder prefix must not appear
                                            ' as the file prefix.
                                            Assert.Equal("", f.接頭文字.Text)
                                            f.Close()
                                        End Sub)
        Main.ButtonFile連番.PerformClick()
    End Sub

    <Fact>
    Public Sub HelpPagesStandBesideTheExeAndOpen()
        For Each page As String In {"watermark", "settingload", "format", "shortcut"}
            Assert.Contains("<h1>", File.ReadAllText(Path.Combine(画像一括縮小.My.MyProject.Application.Info.DirectoryPath, "doc", page & ".html")))
        Next
        Module1.Help("format")
        Application.DoEvents()
        ' Opening a help page that exists must raise no message box.
        Assert.Empty(Application.OpenForms.OfType(Of Form_MsgBox))
    End Sub
End Class
