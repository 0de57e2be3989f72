Public Class MainWindowTests
    Inherits UITest

    <Fact>
    Public Sub TargetFolderTypedMakesItsFirstImageTheSample()
        MakeImage(Dir, "b.png", 40, 30, Imaging.ImageFormat.Png)
        Dim first As String = MakeImage(Dir, "a.jpg", 60, 20, Imaging.ImageFormat.Jpeg)
        Main.ComboBox対象folder.Text = Dir
        Assert.Equal(Dir, Settings.対象folder)
        Assert.Equal(first, Module1.サンプル画像path)
        Assert.Equal(60, Main.PictureBox1.Image.Width)
        ' The sample is read from a copy, so the file is not locked.
        File.Delete(first)
    End Sub
End Class
