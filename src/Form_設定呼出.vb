' Lists saved setting files by name and lets the user load, delete or make a shortcut for the
' selected one. Choosing load stores the name in 選択設定名, sets ok to True and closes the form, so
' code that opened the form can read both fields afterwards. Deleting asks for confirmation, sends
' the file to the recycle bin, rebuilds the list and selects its first entry. visible設定 runs after
' each selection change, so the action buttons are shown only while an entry is selected.
Imports System.IO

Public Class Form_設定呼出
    Public 選択設定名 As String = ""
    ''' <summary>
    ''' Set to True only in 設定呼出し, so it stays False when the form is closed in any other way.
    ''' </summary>
    Public ok As Boolean = False

    Private Sub Form設定呼出_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Formをマウス位置に配置(Me, Button設定呼出)
        ListUp設定()
        ' If the saved name is not in the list, nothing becomes selected and visible設定 hides the
        ' action buttons.
        ListBox1.SelectedItem = My.Settings.設定名
        Button設定呼出.Select()
        visible設定()
    End Sub

    Private Sub visible設定()
        Dim b As Boolean = ListBox1.SelectedIndex >= 0
        Button削除.Visible = b
        Button_bat作成.Visible = b
        Button設定呼出.Visible = b
    End Sub
    Private Sub ListUp設定()
        ' Every file in the folder is listed, shown without its extension.
        Dim myfiles = Directory.GetFiles(Folder_settings)
        Dim fname As String
        ListBox1.Items.Clear()
        For Each myfile In myfiles
            fname = Path.GetFileNameWithoutExtension(myfile)
            ListBox1.Items.Add(fname)
        Next


    End Sub

    Private Sub ListBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListBox1.MouseClick

    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub Button削除_Click(sender As Object, e As EventArgs) Handles Button削除.Click
        削除()
    End Sub

    Private Sub 削除()
        Dim f As String = ListBox1.SelectedItem
        If MsgIsOk(My.Resources.設定削除 & ":" & f, My.Resources.設定削除) Then
            ' The full file name is rebuilt by adding 設定拡張子 to the listed name.
            Dim path = IO.Path.Combine(Folder_settings, f & 設定拡張子)
            Try
                My.Computer.FileSystem.DeleteFile(path, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)

            Catch ex As Exception
                ' A failed delete is reported here, and the list is still rebuilt afterwards.
                MsgOK(ex.Message, "delete")
            End Try
            ListUp設定()
            If ListBox1.Items.Count > 0 Then
                ListBox1.SelectedIndex = 0
            End If
            visible設定()
        End If
    End Sub

    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles Button設定呼出.Click
        設定呼出し()

    End Sub

    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        設定呼出し()
    End Sub

    Private Sub 設定呼出し()
        ' With no selection, SelectedItem is Nothing, and VB treats Nothing as equal to "", so
        ' nothing happens.
        If ListBox1.SelectedItem <> "" Then
            選択設定名 = ListBox1.SelectedItem
            ok = True
            Me.Close()
        End If

    End Sub

    Private Sub Button_bat作成_Click(sender As Object, e As EventArgs) Handles Button_bat作成.Click
        ショートカット作成()
    End Sub

    Private Sub ショートカット作成()
        Dim form As New Form_bat作成
        form.設定名 = ListBox1.SelectedItem
        form.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        form.Dispose()
    End Sub

    Private Sub Button_Help_Click(sender As Object, e As EventArgs) Handles Button_Help.Click
        Help("settingload")
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub ToolStripMenuItem_ショートカット作成_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_ショートカット作成.Click
        ショートカット作成()
    End Sub

    Private Sub ToolStripMenuItem_設定削除_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_設定削除.Click
        削除()
    End Sub

    Private Sub ToolStripMenuItem_設定呼出し_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_設定呼出し.Click
        設定呼出し()
    End Sub

    Private Sub ToolStripMenuItem_閉じる_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_閉じる.Click
        Me.Close()
    End Sub

    Private Sub ListBox1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListBox1.MouseDoubleClick
        設定呼出し()
    End Sub

    Private Sub Form設定呼出_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.Delete
                削除()
            Case Keys.S
                ショートカット作成()
        End Select
    End Sub

    Private Sub ListBox1_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        visible設定()
    End Sub
End Class
