' Lets the user choose a transparent GIF or PNG mark from the watermark folder, set its size and
' position, and see the result in a separate preview window. Load fills the mark list and restores
' the saved choice, and Shown then opens the preview and draws it. Every change to the size, rate
' or position controls goes through Chenged, which starts Timer1, and the tick redraws the
' preview. The position numerics and the arrow combo mirror each other, and Focused checks stop
' them from feeding back into each other. The preview and file-list windows are tracked through
' shared open flags.
Imports System.IO

Public Class Form_WaterMark
    ''' <summary>
    ''' Parent window. Its FormWaterMark_isOpen flag is cleared when this form closes, and also when
    ''' the folder holds no usable mark.
    ''' </summary>
    Public 親form As Form画像一括copy
    Private Sub Form_WaterMark_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting SelectedIndex here raises the list's change handler, which loads the mark image
        ' and saves its name.
        watermarkFiles()
        Button_OK.Select()
    End Sub

    ''' <summary>
    ''' Shown comes after Load, so the mark list and selection already exist when the preview first
    ''' draws.
    ''' </summary>
    Private Sub Form_WaterMark_Shown_1(sender As Object, e As EventArgs) Handles MyBase.Shown
        見本開く()
        見本更新()
    End Sub

    Private Sub Form_WaterMark_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        親form.FormWaterMark_isOpen = False
        見本閉じる()
    End Sub

    ''' <summary> watermarkフォルダの読み込み
    ''' </summary>
    Private Sub watermarkFiles()
        Dim M_Files() As String = Directory.GetFiles(Folder_watermark)
        ComboBox_MarkFile.Items.Clear()
        Dim ext As String
        For Each filePath As String In M_Files

            ' The extension is lowercased, so "logo.PNG" is accepted as well as "logo.png".
            ext = Path.GetExtension(filePath).ToLower
            If ext = ".gif" OrElse ext = ".png" Then
                Dim fn As String = Path.GetFileName(filePath)
                ComboBox_MarkFile.Items.Add(fn)
                ' Reselects the file saved last time. If that file is gone, the check below falls
                ' back to the first entry.
                If fn = My.Settings.mrkFileName Then
                    ComboBox_MarkFile.SelectedItem = fn
                End If
            End If
        Next
        If ComboBox_MarkFile.Items.Count > 0 Then
            If ComboBox_MarkFile.SelectedIndex = -1 Then
                ComboBox_MarkFile.SelectedIndex = 0
            End If
        Else
            ' With no marks, the form stays open. It only shows the message, opens the folder and
            ' shows help.
            MsgOK(My.Resources.watermarkフォルダに透過画像がありません, "watermark Files")
            ProcessStart(Folder_watermark)
            Help("watermark")
            親form.FormWaterMark_isOpen = False
        End If
    End Sub

    Private Sub Button_OK_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ComboBox_MarkFile_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary> 透かし位置文字
    ''' </summary>
    Private Sub ComboBox位置設定()

        ' Skipped while the user is in the arrow combo, because that combo's handler sets both
        ' numerics, which call back here and would overwrite the chosen arrow.
        If ComboBox位置.Focused = True Then Exit Sub

        'Property:Maximum=100
        Dim 位置横 As Integer = Convert.ToInt32(Numericマーク位置横.Value) '0 >  <100

        Dim LRmoji As String = ""

        ' The ranges form a 3×3 grid: 0–33 is top/left, 67–100 is bottom/right, and anything else
        ' is the middle. For example, vertical 10 with horizontal 80 gives "↗", and 50 with 50
        ' gives "×". The horizontal value is rounded to Integer first, but the vertical Decimal is
        ' matched as it is, so 33.5 counts as middle.
        Select Case Numericマーク位置縦.Value
            Case 0 To 33
                Select Case 位置横
                    Case 0 To 33
                        LRmoji = "↖"
                    Case 67 To 100
                        LRmoji = "↗"
                    Case Else
                        LRmoji = "↑"
                End Select

            Case 67 To 100
                Select Case 位置横
                    Case 0 To 33
                        LRmoji = "↙"
                    Case 67 To 100
                        LRmoji = "↘"
                    Case Else
                        LRmoji = "↓"
                End Select
            Case Else
                Select Case 位置横
                    Case 0 To 33
                        LRmoji = "←"
                    Case 67 To 100
                        LRmoji = "→"
                    Case Else
                        LRmoji = "×"
                End Select
        End Select
        ComboBox位置.Text = LRmoji

    End Sub

    ''' <summary> 透かし画像の位置の変更
    ''' </summary>
    Private Sub Chenged()
        ' CanFocus is false until the form is visible and enabled, so value changes made during
        ' Load do not start a redraw.
        If Me.CanFocus Then
            Timer1.Start()
        End If
    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer is stopped first, so each start gives one redraw.
        Timer1.Stop()
        ' Moving focus to OK takes it off the arrow combo, so later numeric changes update the
        ' arrow text again.
        Button_OK.Select()
        見本更新()
    End Sub

    ''' <summary>
    ''' キーダウン
    ''' </summary>
    Private Sub Form_WaterMark_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            ' Escape or C closes the form. E, Backspace and Space are marked handled and do
            ' nothing more.
            Case Keys.Escape, Keys.C
                Me.Close()
                e.Handled = True
            Case Keys.E, Keys.Back, Keys.Space
                e.Handled = True
        End Select
    End Sub

    Private Sub Button透かし画像ファイル_MouseEnter(sender As Object, e As EventArgs) Handles Button透かし画像ファイル.MouseEnter
        LabelMsg.Visible = True
    End Sub

    Private Sub Button透かし画像ファイル_MouseLeave(sender As Object, e As EventArgs) Handles Button透かし画像ファイル.MouseLeave
        LabelMsg.Visible = False
    End Sub

    Private Sub LabelMsg_Click(sender As Object, e As EventArgs) Handles LabelMsg.Click
        ProcessStart(Folder_watermark)

    End Sub
    ''' <summary>
    ''' OK button
    ''' </summary>
    Private Sub Button_OK_Click_1(sender As Object, e As EventArgs) Handles Button_OK.Click
        ' The flag is cleared here, so the 見本閉じる call in FormClosed does not close the preview a
        ' second time.
        If FM_見本isOpen Then
            FM_見本.Close()
            FM_見本isOpen = False
        End If
        Me.Close()

    End Sub
    Private Sub ComboBox_MarkFile_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles ComboBox_MarkFile.SelectedIndexChanged
        Dim fn As String = CStr(ComboBox_MarkFile.SelectedItem)
        Dim markPath As String = Path.Combine(Folder_watermark, fn)
        ' The choice is saved at once, so the next Load reselects it.
        My.Settings.mrkFileName = fn
        Dim old As Image = PictureBox1.Image
        PictureBox1.Image = Image.FromFile(markPath)
        ' The mark shown before is released, so its file is no longer held open.
        If old IsNot Nothing Then old.Dispose()
        Chenged()
    End Sub
    Private Function getPath() As String
        Return Path.Combine(Folder_watermark, CStr(ComboBox_MarkFile.SelectedItem))
    End Function
    ''' <summary> 透かし画像編集 button Click
    ''' </summary>
    Private Sub Button透かし画像ファイル_Click_1(sender As Object, e As EventArgs) Handles Button透かし画像ファイル.Click
        ProcessStart(Folder_watermark)
    End Sub

    Private Sub ComboBox位置_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles ComboBox位置.SelectedIndexChanged
        ' Reacts only to a choice the user makes. Text set by ComboBox位置設定 happens while the combo
        ' is unfocused.
        If Me.ComboBox位置.Focused = False Then Exit Sub

        ' An arrow that names no side or height keeps 50.
        Dim yokoApoint As Integer = 50
        Dim tateApoint As Integer = 50

        ' For example, "↙" gives horizontal 0 and vertical 100, and "×" leaves both at 50. Setting
        ' the numerics fires their ValueChanged handlers, which schedule the redraw.
        Select Case Me.ComboBox位置.Text
            Case "↖", "←", "↙"
                yokoApoint = 0
            Case "↗", "→", "↘"
                yokoApoint = 100
        End Select
        Select Case Me.ComboBox位置.Text
            Case "↖", "↑", "↗"
                tateApoint = 0
            Case "↙", "↓", "↘"
                tateApoint = 100
        End Select

        Me.Numericマーク位置縦.Value = tateApoint
        Me.Numericマーク位置横.Value = yokoApoint

    End Sub

    Private Sub NumericUpDownマークサイズ率_ValueChanged_1(sender As Object, e As EventArgs) Handles NumericUpDownマークサイズ率.ValueChanged
        Chenged()
    End Sub

    Private Sub Numericマーク位置横_ValueChanged_1(sender As Object, e As EventArgs) Handles Numericマーク位置横.ValueChanged
        ComboBox位置設定()
        Chenged()
    End Sub
    Private Sub Numericマーク位置縦_ValueChanged_1(sender As Object, e As EventArgs) Handles Numericマーク位置縦.ValueChanged
        ComboBox位置設定()
        Chenged()
    End Sub
    Private Sub NumericUpDown表示率_ValueChanged_1(sender As Object, e As EventArgs) Handles NumericUpDown表示率.ValueChanged
        Chenged()
    End Sub
    ''' <summary> help
    ''' </summary>
    Private Sub ButtonHelp_Click(sender As Object, e As EventArgs)
        Help("watermark")
    End Sub

    ''' <summary> review button
    ''' </summary>
    Private Sub Button見本変更_Click(sender As Object, e As EventArgs) Handles Button見本変更.Click
        If Not FM_見本isOpen Then 見本開く()
        OpenFiles()

    End Sub
    ''' <summary> review 開く
    ''' </summary>
    Public Sub 見本開く()
        ' An open preview is reused. Otherwise a new one is created and its flag is set.
        If Not FM_見本isOpen Then
            FM_見本 = New Form_見本
            FM_見本isOpen = True
        End If
        With FM_見本
            .Size = My.Settings.mkdSize
            ' The preview gets its own Bitmap copy of the sample image, because 見本更新 disposes
            ' whatever image the preview holds.
            .PictureBox1.Image = New Bitmap(Form画像一括copy.PictureBox1.Image)
            新Formを右横に配置(Me, FM_見本)
            .Show(Me)
            見本更新()
            .Show()
        End With
    End Sub
    Public Sub 見本閉じる()
        If FM_見本isOpen Then
            FM_見本.Close()
        End If
    End Sub
    ''' <summary> review 更新
    ''' </summary>
    Public Sub 見本更新()
        ' Needs a preview that already has an image, as 見本開く provides. It disposes the old bitmap,
        ' copies the sample fresh, and lets Mark見本からの処理 draw the mark onto the copy, so marks
        ' never pile up.
        With FM_見本.PictureBox1
            .Image.Dispose()
            .Image = New Bitmap(Form画像一括copy.PictureBox1.Image)
            Form画像一括copy.Mark見本からの処理(.Image)
            .Refresh()
        End With

    End Sub
    ''' <summary>
    ''' Used as the file list's callback. It switches the sample image to the picked path, redraws,
    ''' and always returns True.
    ''' </summary>
    Public Function 見本更新1(path As String) As Boolean
        Form画像一括copy.サンプル画像指定(path)
        見本更新()
        Return True
    End Function

    ''' <summary> 見本ファイル
    ''' </summary>
    Public Sub OpenFiles()
        ' The file list is created once and owned by this form. The callback, height and placement
        ' are reapplied on every call.
        If Not FM_見本Files_isOpen Then
            FM_見本Files = New Form_見本Files
            Me.AddOwnedForm(FM_見本Files)
            FM_見本Files_isOpen = True
            FM_見本Files.親form = Me
        End If
        With FM_見本Files
            .Callback画像表示 = AddressOf 見本更新1
            .Height = FM_見本.Height
            .Show()
            新Formを右横に配置(FM_見本, FM_見本Files)
        End With
    End Sub

    Private Sub Button_Help_Click_1(sender As Object, e As EventArgs) Handles Button_Help.Click
        Help("watermark")
    End Sub
    Private Sub Form_WaterMark_Move(sender As Object, e As EventArgs) Handles Me.Move
        ' Moving this form keeps the preview docked to its right.
        If FM_見本isOpen Then 新Formを右横に配置(Me, FM_見本)
    End Sub
End Class
