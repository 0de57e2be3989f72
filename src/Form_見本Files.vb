' Browses a folder's images in a list box and passes each selected image's full path to a display
' callback. ListFiles fills the list in a fixed layout: index 0 is a left-arrow entry for the
' parent folder, indices 1 to MaxFileIX are image files, and right-arrow subfolder entries follow.
' Selecting an entry therefore either shows an image or lists another folder. Keys and menu items
' step through the images with wrap-around, climb to the parent, walk sibling folders through the
' nested class's shared cache, or hand saving to the bulk-copy form.
Imports System.IO

#Disable Warning IDE1006 ' 命名スタイル

Public Class Form_見本Files

    ''' <summary>
    ''' Called with the full path of each image entry selected in the list.
    ''' </summary>
    Public Callback画像表示 As 選択画像表示
    ''' <summary>
    ''' The height toggle restores the window to this form's Top and Height.
    ''' </summary>
    Public 親form As Form
    Public 対象picbox As PictureBox

    Private 見本folder As String
    Private ListDirMode As Boolean
    ''' <summary>
    ''' Index of the last image entry; images sit at 1 through MaxFileIX, so 0 means the folder has
    ''' no images and line stepping does nothing.
    ''' </summary>
    Private MaxFileIX As Integer
    ''' <summary>
    ''' Both prefixes are three characters long; the selection handler relies on this when it reads
    ''' and strips them with Mid.
    ''' </summary>
    Private Const 右矢印 As String = " ➡ "
    Private Const 左矢印 As String = " ⇦ "
    ''' <summary>
    ''' True while the window is stretched to the screen's working height.
    ''' </summary>
    Private Is縦最大化 As Boolean = False

    Private Sub Form_見本Files_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ListFilesサンプル画像()
    End Sub

    Private Sub Form_見本Files_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Clears the shared flag that marks this form as open.
        FM_見本Files_isOpen = False
    End Sub

    Private Sub Form_見本Files_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Marking every key press handled keeps typed characters from going on to other handlers;
        ' commands are read in KeyDown.
        e.Handled = True
    End Sub

    Private Sub Form_見本Files_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Down, Keys.D, Keys.Space : GotoNextLine()
            Case Keys.E, Keys.Up, Keys.Back : GotoBackLine()

            Case Keys.A : 親フォルダへ()
            Case Keys.S : 妹フォルダへ()
            Case Keys.W : 姉フォルダへ()

            Case Keys.C : フォルダ変更()
            Case Keys.G, Keys.Enter : 画像保存()

            Case Keys.T : ウインドウ縦幅の最大化()
            Case Keys.Escape : Close()
        End Select
        e.Handled = True
    End Sub

    Private Sub 画像保存()
        ' Saving is done by the bulk-copy form's single-image save; Enter, G, double-click and the
        ' menu item all come here.
        Form画像一括copy.個別画像保存()
    End Sub

    Private Sub NewListFiles(path As String)
        ' Nothing compares equal to "" here, so a root folder's missing parent also stops here.
        If path = "" Then Return

        ListFiles(path)

        ' Selecting index 1 shows the first image through the selection handler and overrides the
        ' preselection ListFiles made. With no images, the list stays as ListFiles left it and the
        ' copy form's target folder is unchanged.
        If MaxFileIX >= 1 Then
            ListBox1.SelectedIndex = 1
            Form画像一括copy.ComboBox対象folder.Text = 見本folder
        End If
    End Sub

    ' 見本フォルダの画像をlistbox に入れる
    Public Sub ListFilesサンプル画像()

        ' The sample image lies in this folder, so ListFiles preselects it and it gets displayed.
        ListFiles(Path.GetDirectoryName(サンプル画像path))
    End Sub

    ''' <summary>
    ''' Rebuilds the list for a folder and sizes the window to the widest entry. If the current
    ''' sample image is in the folder it is selected; otherwise the selection is cleared.
    ''' </summary>
    Public Sub ListFiles(ByVal folder As String)

        見本folder = folder

        ListBox1.BeginUpdate()
        ListBox1.BackColor = Color.White
        ListDirMode = False
        SetTitle()
        Cursor.Current = Cursors.WaitCursor

        Dim SrcFont As Font = ListBox1.Font
        Dim SrcMaxLength = 0
        Dim SrcSelectIX = -1
        Dim TargetName As String

        ' サブフォルダを取得する
        ListBox1.Items.Clear()
        ' Index 0 names the parent folder; at a drive root there is no parent name, so only the
        ' arrow shows.
        ListBox1.Items.Add(左矢印 & Path.GetFileName(Path.GetDirectoryName(folder)))

        ' Counting starts at 1 because index 0 holds the parent entry, so ix equals each image's
        ' list index.
        Dim ix As Integer = 1
        Dim width As Integer
        For Each pathFoldersub As String In Directory.GetFiles(見本folder)
            If is画像拡張子(Path.GetExtension(pathFoldersub)) Then
                If サンプル画像path = pathFoldersub Then
                    SrcSelectIX = ix
                End If
                TargetName = Path.GetFileName(pathFoldersub)
                ListBox1.Items.Add(TargetName)
                ' The appended full-width space adds a margin to each measured width.
                width = TextRenderer.MeasureText(TargetName & "　", SrcFont).Width
                SrcMaxLength = Math.Max(SrcMaxLength, width)
                ix += 1
            End If
        Next
        ' Example: three images take indices 1 to 3, giving MaxFileIX 3.
        MaxFileIX = ix - 1
        ListBox1.SelectedIndex = SrcSelectIX

        ' サブフォルダ
        For Each pathFoldersub As String In Directory.GetDirectories(見本folder)
            ' Only subfolders that pass OKfileAttribute are listed.
            If OKfileAttribute(pathFoldersub) Then
                TargetName = Path.GetFileName(pathFoldersub)
                Dim TargetName2 As String = 右矢印 & TargetName
                ListBox1.Items.Add(TargetName2)
                width = TextRenderer.MeasureText(TargetName2 & "　", SrcFont).Width
                SrcMaxLength = Math.Max(SrcMaxLength, width)
                ix += 1
            End If
        Next

        ' The window is as wide as the widest measured entry plus a vertical scroll bar and two
        ' borders; the parent entry is not measured.
        Me.Width = SrcMaxLength + SystemInformation.VerticalScrollBarWidth + SystemInformation.BorderSize.Width * 2

        ListBox1.EndUpdate()
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub SetTitle()
        Dim titlename As String = Path.GetFileName(見本folder)
        If titlename = "" Then
            ' For a root such as C:\, GetFileName returns an empty string, so the title falls back
            ' to the drive letter and colon.
            If Mid(見本folder, 2, 1) = ":" Then titlename = Mid(見本folder, 1, 2)
        End If

        Me.Text = titlename
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

        Dim selectname As String = ListBox1.SelectedItem

        Dim selectFolder As Boolean = False
        Dim pathnew As String = ""
        ' The first three characters decide the kind of entry: a right arrow marks a subfolder, a
        ' left arrow the parent, and anything else is an image file name.
        Dim 矢印 As String = Mid(selectname, 1, 3)
        Select Case 矢印
            Case 右矢印
                selectFolder = True
                pathnew = Path.Combine(見本folder, Mid(selectname, 4))
            Case 左矢印
                selectFolder = True
                pathnew = Path.GetDirectoryName(見本folder)
            Case Else
                pathnew = Path.Combine(見本folder, selectname)
        End Select

        If selectFolder = False Then  ' 見本files を表示する
            Callback画像表示.Invoke(pathnew)
        Else
            ' At a drive root the parent path is Nothing, which compares equal to "", so the
            ' folder dialog opens instead of a new listing.
            If pathnew = "" Then
                フォルダ変更()
            Else
                NewListFiles(pathnew)
            End If
        End If

    End Sub

    Private Sub GotoBackLine()
        With ListBox1
            If MaxFileIX < 1 Then Return
            Dim ix As Integer = .SelectedIndex - 1
            ' Example: with MaxFileIX 5 and image 1 selected, ix becomes 0, a sound plays and the
            ' selection wraps to image 5.
            If ix < 1 Then
                情報音()
                ix = MaxFileIX
            End If
            .SelectedIndex = ix
        End With
    End Sub

    Private Sub GotoNextLine()
        With ListBox1
            If MaxFileIX < 1 Then Return
            ' With nothing selected (-1), the first image comes next.
            Dim ix As Integer = Math.Max(.SelectedIndex, 0) + 1
            ' Example: with MaxFileIX 5 and image 5 selected, ix becomes 6, a sound plays and the
            ' selection wraps to image 1.
            If ix > MaxFileIX Then
                情報音()
                ix = 1
            End If
            .SelectedIndex = ix
        End With
    End Sub

    Private Sub ToolStripMenuItem_フォルダ変更_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_フォルダ変更.Click
        フォルダ変更()
    End Sub

    Private Sub フォルダ変更()

        With FolderBrowserDialog1

            ' The dialog opens at the current folder; cancelling leaves the list as it was.
            .SelectedPath = 見本folder
            If .ShowDialog() = DialogResult.OK Then
                見本folder = .SelectedPath
                ListFiles(.SelectedPath)
            End If
            .Dispose()

        End With
    End Sub

    Private Sub 姉フォルダToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 姉フォルダToolStripMenuItem.Click
        姉フォルダへ()
    End Sub

    Private Sub 妹フォルダToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 妹フォルダToolStripMenuItem.Click
        妹フォルダへ()
    End Sub

    Private Sub 姉フォルダへ()
        NewListFiles(フォルダ姉妹達.姉(見本folder))
    End Sub

    Private Sub 妹フォルダへ()
        NewListFiles(フォルダ姉妹達.妹(見本folder))
    End Sub

    Private Sub 親フォルダへ()
        NewListFiles(Path.GetDirectoryName(見本folder))
    End Sub

    Private Sub エクスプローラ()
        ProcessStart(見本folder)
    End Sub

    Private Sub Down_ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles Down_ToolStripMenuItem1.Click
        GotoNextLine()
    End Sub

    Private Sub UP_ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles UP_ToolStripMenuItem1.Click
        GotoBackLine()
    End Sub

    Private Sub ToolStripMenuItem_WindowsExplorer_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_WindowsExplorer.Click
        エクスプローラ()
    End Sub

    Private Sub 親フォルダAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 親フォルダAToolStripMenuItem.Click
        親フォルダへ()
    End Sub

    ''' <summary>
    ''' Steps through the sibling folders of a folder. Shared fields hold the sibling list, the
    ''' position in it and the folder the list was built for, so all callers use one cache.
    ''' </summary>
    Public Class フォルダ姉妹達

        Private Shared 姉妹達() As String
        Private Shared 現在フォルダ As String
        Private Shared ix As Integer
        Private Shared サブフォルダ数 As Integer

        Public Shared Function 妹(path As String) As String
            If path = "" Then Return ""

            ' ReadDirs rereads only when path differs from the cached folder. Each step stores the
            ' returned sibling as the cached folder, and the form then lists it, so consecutive
            ' steps walk the cached list.
            ReadDirs(path)

            ix += 1
            ' Past the last sibling a sound plays and the walk wraps to the first.
            If ix >= 姉妹達.Length Then
                情報音()
                ix = 0
            End If

            現在フォルダ = 姉妹達(ix)
            Return 現在フォルダ
        End Function

        Public Shared Function 姉(path As String) As String
            If path = "" Then Return ""

            ReadDirs(path)

            ix -= 1
            ' Before the first sibling a sound plays and the walk wraps to the last.
            If ix < 0 Then
                情報音()
                ix = 姉妹達.Length - 1
            End If

            現在フォルダ = 姉妹達(ix)
            Return 現在フォルダ
        End Function

        Public Shared Sub ReadDirs(Path As String)

            If Path = 現在フォルダ Then Return
            現在フォルダ = Path

            Dim parent As String = IO.Path.GetDirectoryName(Path)
            ' A root has no parent, so it becomes its own only sibling and each step returns it
            ' again.
            If parent = "" Then
                ReDim 姉妹達(0)
                姉妹達(0) = Path
                ix = 0
                Exit Sub
            End If

            Try
                Dim pathFoldersub() As String = Directory.GetDirectories(parent)

                サブフォルダ数 = 0
                'システムフォルダは飛ばす。
                Dim i As Integer
                Dim folderAttributes As FileAttributes
                For i = 0 To pathFoldersub.Length - 1
                    folderAttributes = File.GetAttributes(pathFoldersub(i) & "\")

                    ' Hidden or System folders are blanked out and left out of the count, so the
                    ' second pass copies the rest in their listed order.
                    If ((folderAttributes And FileAttributes.Hidden) = FileAttributes.Hidden) Or
                        ((folderAttributes And FileAttributes.System) = FileAttributes.System) Then

                        pathFoldersub(i) = ""
                    Else
                        サブフォルダ数 += 1
                    End If
                Next i

                i = 0
                ' With no visible siblings this makes an empty array, which is replaced below.
                ReDim 姉妹達(サブフォルダ数 - 1)
                ' The shared ix doubles as the loop counter; IndexOf sets it again afterwards.
                For ix = 0 To pathFoldersub.Length - 1
                    If pathFoldersub(ix) <> "" Then
                        姉妹達(i) = pathFoldersub(ix)
                        i += 1
                    End If
                Next
                ' With every sibling hidden, the folder is its only sibling.
                If サブフォルダ数 = 0 Then 姉妹達 = {Path}

                ' If the folder itself is hidden, it is not in the list and ix is -1. The next 妹
                ' step then lands on the first sibling, and a 姉 step wraps to the last.
                ix = Array.IndexOf(姉妹達, Path)

            Catch ex As Exception
                MsgOK(ex.Message, "ReadDirs")
                ' As for a root, the folder is then its only sibling.
                姉妹達 = {Path}
                ' With ix -1, a 妹 step returns the folder itself at index 0, and a 姉 step wraps to
                ' that same entry with a sound.
                ix = -1
            End Try
        End Sub

    End Class

    Private Sub ウインドウ縦幅の最大化()

        ' The first call stretches the window over the working area of its screen. The next call
        ' sets it to the parent form's top and height, not to its own earlier size.
        If Is縦最大化 = False Then
            Dim area = Screen.GetWorkingArea(Me)
            Me.Top = area.Top
            Me.Height = area.Height
        Else
            Me.Top = 親form.Top
            Me.Height = 親form.Height
        End If
        Is縦最大化 = Not Is縦最大化

    End Sub

    Private Sub 縦幅の最大化ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 縦幅の最大化ToolStripMenuItem.Click
        ウインドウ縦幅の最大化()
    End Sub

    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        画像保存()
    End Sub

    Private Sub 画像保存ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 画像保存ToolStripMenuItem1.Click
        画像保存()
    End Sub
End Class
