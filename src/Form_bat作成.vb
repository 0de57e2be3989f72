''' <summary>
''' A dialog that writes either a .bat file or a .lnk shortcut, each relaunching the running
''' executable with the caller's setting name and optional switch letters. Both outputs take their
''' arguments from パラメータ文字列, which reads the checkboxes at the moment of the click. The caller must
''' assign 設定名 before the form loads, because Load copies it into the label and the default file
''' name. The output folder defaults to the desktop, and hovering a create button shows the
''' extension that will be appended. The B and T options are kept from both staying checked when the
''' mouse leaves either box.
''' </summary>
Public Class Form_bat作成
    Public 設定名 As String
    Private Sub Form_bat作成_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox作成フォルダ.Text = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

        Module1.Formをマウス位置に配置(Me, Button_ショート作成)

        Label設定名.Text = 設定名
        TextBox作成ファイル名.Text = 設定名
        Button_バッチファイル作成.Select()
    End Sub
    Private Sub Button_Help_Click(sender As Object, e As EventArgs) Handles Button_Help.Click
        Help("shortcut")
    End Sub

    Private Sub CheckBoxB_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxB.CheckedChanged

    End Sub
    Private Sub CheckBoxT_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxT.CheckedChanged

    End Sub
    Private Sub Button作成_Click(sender As Object, e As EventArgs) Handles Button_バッチファイル作成.Click

        Dim app As String = Application.ExecutablePath
        ' Example: with executable C:\a\app.exe, setting S1, and B plus 起動後即実行 checked, the line
        ' is: call "C:\a\app.exe" "S1" /bj
        Dim x = "call " & Q(app) & " " & パラメータ文字列()
        ' Unlike the shortcut button, this leaves the form open after writing.
        TextWrite(IO.Path.Combine(TextBox作成フォルダ.Text, TextBox作成ファイル名.Text & ".bat"), x)
    End Sub
    Private Function パラメータ文字列() As String
        '各チェックボックスがONになっているかを確認し、パラメータを追加する
        Dim x = ""
        If CheckBoxB.Checked Then
            x = x & "b"
        End If
        If CheckBoxT.Checked Then
            x = x & "t"
        End If
        If CheckBox起動後即実行.Checked Then
            x = x & "j"
        End If
        If CheckBox実行後即終了.Checked Then
            x = x & "x"
        End If
        ' Letters are appended in the fixed order b, t, j, x into one switch; with nothing checked
        ' the result is just the quoted setting name.
        If x <> "" Then
            x = " /" & x
        End If
        Return Q(設定名) & x
    End Function
    Private Function Q(str) As String
        Return ControlChars.Quote & str & ControlChars.Quote
    End Function

    Private Sub CheckBoxB_Leave(sender As Object, e As EventArgs) Handles CheckBoxB.Leave

    End Sub
    Private Sub CheckBoxT_Leave(sender As Object, e As EventArgs) Handles CheckBoxT.Leave

    End Sub
    Private Sub CheckBoxB_MouseLeave(sender As Object, e As EventArgs) Handles CheckBoxB.MouseLeave
        ' Runs only when the pointer leaves the box: if both are checked, T is cleared, so the box
        ' just left wins.
        If CheckBoxB.Checked And CheckBoxT.Checked Then
            CheckBoxT.Checked = False
        End If
    End Sub
    Private Sub CheckBoxT_MouseLeave(sender As Object, e As EventArgs) Handles CheckBoxT.MouseLeave
        ' Mirror of the B handler: clearing B keeps T, the box just left.
        If CheckBoxB.Checked And CheckBoxT.Checked Then
            CheckBoxB.Checked = False
        End If
    End Sub

    Private Sub Makeショートカット()
        Dim shortcutPath As String = IO.Path.Combine(TextBox作成フォルダ.Text, TextBox作成ファイル名.Text & ".lnk")
        Dim app As String = Application.ExecutablePath
        Dim x = パラメータ文字列()
        Dim Working = Application.StartupPath

        ' Process the shortcut
        Dim shellType As Type = Type.GetTypeFromCLSID(New Guid("72C24DD5-D70A-438B-8A42-98424B88AFB8"))
        ' The shell COM object is late-bound, so every member below is reached by name through
        ' InvokeMember.
        Dim shellObject As Object = Activator.CreateInstance(shellType)
        ' ショートカットファイルを作成して保存.
        Dim shortcut As Object = shellType.InvokeMember("CreateShortcut", System.Reflection.BindingFlags.InvokeMethod, Nothing, shellObject, New Object() {shortcutPath})
        ' ショートカットのリンク先.
        shellType.InvokeMember("TargetPath", System.Reflection.BindingFlags.SetProperty, Nothing, shortcut, New Object() {app})
        ' Arguments holds only the quoted setting name and switch; the executable is already the
        ' target.
        shellType.InvokeMember("Arguments", System.Reflection.BindingFlags.SetProperty, Nothing, shortcut, New Object() {x})
        '作業フォルダ
        shellType.InvokeMember("WorkingDirectory", System.Reflection.BindingFlags.SetProperty, Nothing, shortcut, New Object() {Working})
        'アイコンファイル
        shellType.InvokeMember("IconLocation", System.Reflection.BindingFlags.SetProperty, Nothing, shortcut, New Object() {Application.ExecutablePath & ",0"})
        '保存.
        shellType.InvokeMember("Save", System.Reflection.BindingFlags.InvokeMethod, Nothing, shortcut, Nothing)
        ' The shortcut is released before the shell object that created it.
        System.Runtime.InteropServices.Marshal.FinalReleaseComObject(shortcut)
        System.Runtime.InteropServices.Marshal.FinalReleaseComObject(shellObject)

    End Sub

    Private Sub Button_ショート作成_Click(sender As Object, e As EventArgs) Handles Button_ショート作成.Click
        Makeショートカット()
        ' If creating the shortcut throws, this close is skipped and the dialog stays open.
        Me.Close()
    End Sub

    Private Sub Button_バッチファイル作成_MouseEnter(sender As Object, e As EventArgs) Handles Button_バッチファイル作成.MouseEnter
        Label拡張子.Text = ".bat"
    End Sub
    Private Sub Button_バッチファイル作成_MouseLeave(sender As Object, e As EventArgs) Handles Button_バッチファイル作成.MouseLeave
        Label拡張子.Text = ""
    End Sub
    Private Sub Button_ショート作成_MouseEnter(sender As Object, e As EventArgs) Handles Button_ショート作成.MouseEnter
        Label拡張子.Text = ".lnk"
    End Sub
    Private Sub Button_ショート作成_MouseLeave(sender As Object, e As EventArgs) Handles Button_ショート作成.MouseLeave
        Label拡張子.Text = ""
    End Sub
End Class
