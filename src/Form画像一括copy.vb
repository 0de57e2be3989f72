Imports System.IO

Public Class Form画像一括copy
    ''' <summary>
    ''' True while Form_WaterMark is open, so the watermark button opens it only once.
    ''' </summary>
    Public FormWaterMark_isOpen As Boolean = False

    Private 実行中 As Boolean = False
    Private 中断要求 As Boolean = False
    Private 終了予約 As Boolean = False

    ''' <summary>
    ''' The command line, set by My.MyApplication before the window loads.
    ''' </summary>
    Public 起動引数 As IList(Of String) = New String() {}
    Private 即実行 As Boolean = False
    Private 実行後終了 As Boolean = False

    Private Sub Form画像一括copy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Folder_確保()
        起動引数処理()
        List読込(ComboBox対象folder, My.Settings.対象folderList)
        List読込(ComboBox保存folder, My.Settings.保存folderList)
        List読込(ComboBoxピクセル, My.Settings.ピクセルList)
        ToolTip1.SetToolTip(Button対象folder開く, My.Resources.エクスプローラで対象フォルダを開きます)
        ToolTip1.SetToolTip(Button保存folder開く, My.Resources.エクスプローラで保存フォルダを開きます)
        対象folder見本()
        ボタン表示()
    End Sub

    Private Sub Form画像一括copy_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If 実行中 = False Then Exit Sub
        ' The window closes once the run has stopped after its current image.
        e.Cancel = True
        If MsgIsYes(My.Resources.実行中です処理を中断しますか, My.Resources.終了確認) Then
            中断要求 = True
            終了予約 = True
        End If
    End Sub

#Region "フォルダ"

    ''' <summary>
    ''' SetComboList clears the items, so the text that the binding shows is put back afterwards.
    ''' </summary>
    Private Sub List読込(cb As ComboBox, listText As String)
        Dim t As String = cb.Text
        SetComboList(cb, listText)
        cb.Text = t
    End Sub

    Private Sub List編集(cb As ComboBox, 設定 As String, タイトル As String)
        My.Settings(設定) = テキスト編集(タイトル, My.Settings(設定), Me.Width)
        List読込(cb, My.Settings(設定))
    End Sub

    Private Sub フォルダ参照(cb As ComboBox, 設定 As String, 説明 As String)
        With FolderBrowserDialog1
            .Description = 説明
            .SelectedPath = cb.Text
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            cb.Text = .SelectedPath
        End With
        If cb.Items.Contains(cb.Text) Then Exit Sub
        If MsgIsYes(cb.Text & My.Resources.をリストに登録しますか, My.Resources.リスト登録確認) Then
            My.Settings(設定) = My.Settings(設定) & vbCrLf & cb.Text
            List読込(cb, My.Settings(設定))
        End If
    End Sub

    Private Sub Label対象folder_Click(sender As Object, e As EventArgs) Handles Label対象folder.Click
        List編集(ComboBox対象folder, "対象folderList", My.Resources.対象フォルダリスト)
    End Sub

    Private Sub Label保存folder_Click(sender As Object, e As EventArgs) Handles Label保存folder.Click
        List編集(ComboBox保存folder, "保存folderList", My.Resources.保存フォルダリスト)
    End Sub

    Private Sub Labelピクセル_Click(sender As Object, e As EventArgs) Handles Labelピクセル.Click
        List編集(ComboBoxピクセル, "ピクセルList", My.Resources.縮小ピクセルリスト)
    End Sub

    Private Sub Button対象folder参照_Click(sender As Object, e As EventArgs) Handles Button対象folder参照.Click
        フォルダ参照(ComboBox対象folder, "対象folderList", My.Resources.処理対象フォルダ指定)
    End Sub

    Private Sub Button保存folder参照_Click(sender As Object, e As EventArgs) Handles Button保存folder参照.Click
        フォルダ参照(ComboBox保存folder, "保存folderList", My.Resources.画像保存フォルダ指定)
    End Sub

    Private Sub Button対象folder開く_Click(sender As Object, e As EventArgs) Handles Button対象folder開く.Click
        ProcessStart(ComboBox対象folder.Text)
    End Sub

    Private Sub Button保存folder開く_Click(sender As Object, e As EventArgs) Handles Button保存folder開く.Click
        ProcessStart(ComboBox保存folder.Text)
    End Sub

    Private Sub ComboBox対象folder_TextChanged(sender As Object, e As EventArgs) Handles ComboBox対象folder.TextChanged
        対象folder見本()
    End Sub

#End Region

#Region "見本"

    ''' <summary>
    ''' A target folder whose images do not include the sample makes its first image the sample.
    ''' </summary>
    Private Sub 対象folder見本()
        Dim folder As String = ComboBox対象folder.Text
        If folder = "" OrElse Directory.Exists(folder) = False Then Exit Sub
        If サンプル画像path <> "" AndAlso Path.GetDirectoryName(サンプル画像path) = Folder名(folder) Then Exit Sub
        For Each f As String In 画像Files(folder)
            サンプル画像指定(f)
            Exit For
        Next
    End Sub

    ''' <summary>
    ''' The full path of the folder without a trailing separator, so two spellings compare equal.
    ''' </summary>
    Private Function Folder名(folder As String) As String
        Return Path.GetFullPath(folder).TrimEnd(Path.DirectorySeparatorChar)
    End Function

    ''' <summary>
    ''' The images of the folder in name order, without hidden and system files.
    ''' </summary>
    Private Function 画像Files(folder As String) As List(Of String)
        Dim files As New List(Of String)
        For Each f As String In Directory.GetFiles(folder)
            If is画像拡張子(Path.GetExtension(f)) AndAlso OKfileAttribute(f) Then files.Add(f)
        Next
        files.Sort(StringComparer.OrdinalIgnoreCase)
        Return files
    End Function

    ''' <summary>
    ''' Reads the image from a copy of its bytes, so the file is never locked.
    ''' </summary>
    Private Function 画像読込(path As String) As Image
        Using ms As New MemoryStream(File.ReadAllBytes(path)), img As Image = Image.FromStream(ms)
            Return New Bitmap(img)
        End Using
    End Function

    Public Sub サンプル画像指定(path As String)
        Dim old As Image = PictureBox1.Image
        PictureBox1.Image = 画像読込(path)
        サンプル画像path = path
        If old IsNot Nothing Then old.Dispose()
    End Sub

    Private Sub Form画像一括copy_DragEnter(sender As Object, e As DragEventArgs) Handles Me.DragEnter
        DragEnterSub(e)
    End Sub

    Private Sub Form画像一括copy_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop
        サンプル画像指定(DragDropGetPath(e))
    End Sub

#End Region

#Region "実行"

    Private Sub ボタン表示()
        If 実行中 Then
            Button実行.Text = My.Resources.中断する
        ElseIf CheckBox拡大.Checked Then
            Button実行.Text = My.Resources.縮小拡大
        Else
            Button実行.Text = My.Resources.縮小
        End If
    End Sub

    Private Sub CheckBox拡大_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox拡大.CheckedChanged
        ボタン表示()
    End Sub

    Private Sub Button実行_Click(sender As Object, e As EventArgs) Handles Button実行.Click
        If 実行中 Then
            If MsgIsYes(My.Resources.実行中です処理を中断しますか, My.Resources.中断する) Then 中断要求 = True
        Else
            一括処理()
        End If
    End Sub

    ''' <summary>
    ''' False, after its message, when the save folder is missing and is not created.
    ''' </summary>
    Private Function 保存folder確保() As Boolean
        Dim folder As String = My.Settings.保存folder
        If Directory.Exists(folder) Then Return True
        If folder = "" Then
            MsgOK(My.Resources.保存フォルダが存在しません, My.Resources.縮小)
            Return False
        End If
        If MsgIsOk(folder & My.Resources.保存フォルダが存在しません, My.Resources.作成) = False Then Return False
        Directory.CreateDirectory(folder)
        Return True
    End Function

    Private Function 実行可能() As Boolean
        Dim px As Integer
        If Directory.Exists(My.Settings.対象folder) = False Then
            MsgOK(My.Settings.対象folder & vbCrLf & My.Resources.対象フォルダが存在しません, My.Resources.縮小)
            Return False
        End If
        If Integer.TryParse(My.Settings.ピクセル, px) = False OrElse px <= 0 Then
            MsgOK(My.Settings.ピクセル, My.Resources.縮小ピクセルリスト)
            Return False
        End If
        If 保存folder確保() = False Then Return False
        If Folder名(My.Settings.対象folder) = Folder名(My.Settings.保存folder) Then
            MsgOK(My.Resources.対象フォルダと保存フォルダは別にして下さい, My.Resources.縮小)
            Return False
        End If
        Return True
    End Function

    Private Sub 一括処理()
        If 実行可能() = False Then Exit Sub
        Dim 保存先 As String = My.Settings.保存folder
        If My.Settings.fd連番名化 Then
            保存先 = Path.Combine(保存先, Dir連番format(My.Settings.fd開始番号))
            Directory.CreateDirectory(保存先)
            My.Settings.fd開始番号 += 1
        End If

        実行中 = True
        中断要求 = False
        ボタン表示()
        Dim n As Integer = My.Settings.ff開始番号
        Try
            For Each f As String In 画像Files(My.Settings.対象folder)
                Dim 名前 As String = Path.GetFileName(f)
                If My.Settings.ff連番名化 Then
                    名前 = File連番format(n) & Path.GetExtension(f)
                    n += 1
                End If
                画像処理(f, Path.Combine(保存先, 名前))
                ' Lets a press of the run button or a close of the window ask to stop.
                Application.DoEvents()
                If 中断要求 Then Exit For
            Next
        Finally
            実行中 = False
            ボタン表示()
        End Try
        If 終了予約 OrElse 実行後終了 Then
            Close()
        ElseIf 中断要求 Then
            MsgOK(My.Resources.中止メッセージ, My.Resources.中断する)
        End If
    End Sub

    ''' <summary>
    ''' Scales the image so its longer side is the pixel size (larger only when 拡大 is on), adds the
    ''' watermark when it is on, and saves it in the source's own format.
    ''' </summary>
    Private Sub 画像処理(元path As String, 保存path As String)
        Using ms As New MemoryStream(File.ReadAllBytes(元path)), img As Image = Image.FromStream(ms)
            Dim 率 As Double = CInt(My.Settings.ピクセル) / Math.Max(img.Width, img.Height)
            If 率 > 1 AndAlso My.Settings.拡大 = False Then 率 = 1
            Using bmp As New Bitmap(Math.Max(1, CInt(img.Width * 率)), Math.Max(1, CInt(img.Height * 率)))
                Using g As Graphics = Graphics.FromImage(bmp), br As New TextureBrush(img, Drawing2D.WrapMode.TileFlipXY)
                    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    ' The scaling samples past the edges; mirrored tiles keep the edges as opaque as the
                    ' source (libgdiplus ignores an ImageAttributes wrap mode in DrawImage).
                    br.ScaleTransform(CSng(bmp.Width / img.Width), CSng(bmp.Height / img.Height))
                    g.FillRectangle(br, 0, 0, bmp.Width, bmp.Height)
                End Using
                If My.Settings.mrk有効 Then Mark見本からの処理(bmp)
                bmp.Save(保存path, img.RawFormat)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Draws the watermark file into the image: mrkサイズ率 % of its width, mrk表示率 % opaque, at
    ''' mrk位置率横 % (0 left … 100 right) and mrk位置率縦 % (0 top … 100 bottom) of the free room.
    ''' </summary>
    Public Sub Mark見本からの処理(img As Image)
        Dim markPath As String = Path.Combine(Folder_watermark, My.Settings.mrkFileName)
        If My.Settings.mrkFileName = "" OrElse File.Exists(markPath) = False Then Exit Sub
        Using mark As Image = 画像読込(markPath), g As Graphics = Graphics.FromImage(img), ia As New Imaging.ImageAttributes
            Dim w As Double = img.Width * My.Settings.mrkサイズ率 / 100
            Dim h As Double = w * mark.Height / mark.Width
            Dim x As Double = (img.Width - w) * My.Settings.mrk位置率横 / 100
            Dim y As Double = (img.Height - h) * My.Settings.mrk位置率縦 / 100
            ia.SetColorMatrix(New Imaging.ColorMatrix With {.Matrix33 = CSng(My.Settings.mrk表示率 / 100)})
            g.DrawImage(mark, New Rectangle(CInt(x), CInt(y), CInt(w), CInt(h)), 0, 0, mark.Width, mark.Height, GraphicsUnit.Pixel, ia)
        End Using
    End Sub

    ''' <summary>
    ''' Saves the sample alone into the save folder, under the name typed in Form_画像保存.
    ''' </summary>
    Public Sub 個別画像保存()
        If サンプル画像path = "" Then Exit Sub
        Dim fm As New Form_画像保存
        fm.名前TextBox.Text = Path.GetFileNameWithoutExtension(サンプル画像path)
        fm.Label拡張子.Text = Path.GetExtension(サンプル画像path)
        If My.Settings.ff連番名化 Then
            fm.NumericUpDown1.Value = My.Settings.ff開始番号
            fm.名前TextBox.Text = File連番format(My.Settings.ff開始番号)
        End If
        If fm.ShowDialog() = DialogResult.OK AndAlso 保存folder確保() Then
            Dim 保存path As String = Path.Combine(My.Settings.保存folder, fm.名前TextBox.Text & fm.Label拡張子.Text)
            If File.Exists(保存path) = False OrElse MsgIsYes(My.Resources.同名の画像ファイルが既にあります上書きしますか, fm.名前TextBox.Text) Then
                画像処理(サンプル画像path, 保存path)
            End If
        End If
        fm.Dispose()
    End Sub

    Private Sub ButtonWatermark_Click(sender As Object, e As EventArgs) Handles ButtonWatermark.Click
        If FormWaterMark_isOpen OrElse PictureBox1.Image Is Nothing Then Exit Sub
        FormWaterMark_isOpen = True
        Dim fm As New Form_WaterMark
        fm.親form = Me
        fm.Show()
    End Sub

#End Region

#Region "設定"

    ''' <summary>
    ''' The My.Settings values that a run uses, written to and read from settings/NAME.gacopy.
    ''' fd開始番号 is left out: each run moves it on, so it keeps counting in My.Settings.
    ''' </summary>
    Private ReadOnly 保存設定() As String = {"対象folder", "保存folder", "ピクセル", "拡大",
        "mrk有効", "mrkFileName", "mrkサイズ率", "mrk表示率", "mrk位置率横", "mrk位置率縦", "mrk位置",
        "ff連番名化", "ff開始番号", "ff書式", "ff接頭", "ff接尾", "fd連番名化", "fd書式", "fd接頭", "fd接尾"}

    Private Function 設定path(name As String) As String
        Return Path.Combine(Folder_settings, name & 設定拡張子)
    End Function

    Private Sub Button設定保存_Click(sender As Object, e As EventArgs) Handles Button設定保存.Click
        Dim name As String = My.Settings.設定名
        If name = "" Then Exit Sub
        If File.Exists(設定path(name)) Then
            If MsgIsOk(name & My.Resources.設定が既にあります上書きしますか, My.Resources.更新) = False Then Exit Sub
        ElseIf MsgIsOk(name, My.Resources.設定保存確認) = False Then
            Exit Sub
        End If
        Dim tx As String = ""
        For Each n As String In 保存設定
            tx &= n & "=" & CStr(My.Settings(n)) & vbCrLf
        Next
        TextWrite(設定path(name), tx)
    End Sub

    Private Sub Button設定呼出_Click(sender As Object, e As EventArgs) Handles Button設定呼出.Click
        Dim fm As New Form_設定呼出
        fm.ShowDialog()
        If fm.ok Then 設定読込(fm.選択設定名)
        fm.Dispose()
    End Sub

    ''' <summary>
    ''' Loads settings/NAME.gacopy into My.Settings; the bound controls follow. False when there is
    ''' no such file.
    ''' </summary>
    Private Function 設定読込(name As String) As Boolean
        If File.Exists(設定path(name)) = False Then Return False
        For Each line As String In Split(TextRead(設定path(name)), vbCrLf)
            Dim i As Integer = line.IndexOf("=")
            If i > 0 AndAlso Array.IndexOf(保存設定, line.Substring(0, i)) >= 0 Then
                Dim n As String = line.Substring(0, i)
                My.Settings(n) = Convert.ChangeType(line.Substring(i + 1), My.Settings(n).GetType())
            End If
        Next
        My.Settings.設定名 = name
        ' Mono's bindings do not follow a change made to My.Settings in code, so they are read again.
        For Each c As Control In Controls
            For Each b As Binding In c.DataBindings
                b.ReadValue()
            Next
        Next
        Return True
    End Function

    ''' <summary>
    ''' The command line: setting NAME is loaded; b: minimized, t: on top, j: run once shown,
    ''' x: close when a run ends.
    ''' </summary>
    Private Sub 起動引数処理()
        If 起動引数.Count = 0 Then Exit Sub
        If 設定読込(起動引数(0)) = False Then MsgOK(設定path(起動引数(0)), "File not found")
        Dim flags As String = If(起動引数.Count > 1, 起動引数(1).ToLower, "")
        If flags.Contains("b") Then WindowState = FormWindowState.Minimized
        TopMost = flags.Contains("t")
        即実行 = flags.Contains("j")
        実行後終了 = flags.Contains("x")
    End Sub

    Private Sub Form画像一括copy_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If 即実行 Then 一括処理()
    End Sub

#End Region

    Private Sub ButtonFile連番_Click(sender As Object, e As EventArgs) Handles ButtonFile連番.Click
        連番指示(True)
    End Sub

    Private Sub ButtonFolder連番_Click(sender As Object, e As EventArgs) Handles ButtonFolder連番.Click
        連番指示(False)
    End Sub

    Private Sub 連番指示(isFile書式 As Boolean)
        Dim fm As New Form_File名連番指示
        fm.isFile書式 = isFile書式
        fm.ShowDialog()
        fm.Dispose()
    End Sub

End Class
