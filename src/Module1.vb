' Shared helpers for a Windows Forms app: modal message and text-edit dialogs, placing forms near
' the mouse cursor and keeping them on screen, image-file drag-and-drop, sequence-number naming
' from user settings, and text-file and recycle-bin file operations. Folder_確保 must run before the
' folder path fields are read, because they hold Nothing until then. 枠を画面内に収める records how far it
' shifted a frame in module fields, and 枠移動後マウス位置を修正する reads them afterwards, so the two must be
' called in that order. Errors are mostly caught and shown in a dialog, a beep or a failure return
' rather than rethrown.
Imports System.Drawing.Imaging
Imports System.IO


Module Module1
    Public Folder_watermark As String
    Public Folder_settings As String

    Public Const 設定拡張子 As String = ".gacopy"

    Public FM_見本 As Form_見本
    Public FM_見本Files As Form_見本Files
    Public サンプル画像path As String = ""

    Public FM_見本isOpen As Boolean = False
    Public FM_見本Files_isOpen As Boolean = False

#Region "メッセージボックス"

    Public Function MsgIsOk(msg As String, title As String) As Boolean
        Return MsgShow(msg, title)
    End Function

    Public Sub MsgOK(msg As String, title As String)
        MsgShow(msg, title, True)
    End Sub

    Public Function MsgIsYes(msg As String, title As String)
        Return MsgShow(msg, title,, True)
    End Function

    ''' <summary>
    ''' Every public message helper goes through here; it returns True only when the dialog closes
    ''' with DialogResult.OK, and disposes the form on both paths.
    ''' </summary>
    Private Function MsgShow(msg As String, title As String, Optional okonly As Boolean = False, Optional isYesNo As Boolean = False) As Boolean

        Dim fm As New Form_MsgBox
        fm.OKonley = okonly
        fm.isYesNo = isYesNo
        fm.Text = title
        fm.TextboxMsg.Text = msg
        If fm.ShowDialog() = DialogResult.OK Then
            fm.Dispose()
            Return True
        End If
        fm.Dispose()
        Return False

    End Function

#End Region

    Public Sub Folder_確保()

        Folder_watermark = IO.Path.Combine(My.Application.Info.DirectoryPath, "watermark")
        If IO.Directory.Exists(Folder_watermark) = False Then
            IO.Directory.CreateDirectory(Folder_watermark)
        End If

        Folder_settings = IO.Path.Combine(My.Application.Info.DirectoryPath, "settings")
        If IO.Directory.Exists(Folder_settings) = False Then
            IO.Directory.CreateDirectory(Folder_settings)
        End If
    End Sub

    ''' <summary>
    ''' The edited text is read back after the dialog closes, whatever button closed it, so
    ''' cancelling still returns the box's current contents.
    ''' </summary>
    Public Function テキスト編集(タイトル As String, テキスト As String, window幅 As Integer) As String

        Dim fm As New Form_List編集
        Dim tx As String = ""
        fm.Text = タイトル
        fm.TextBox1.Text = テキスト
        fm.Width = window幅

        fm.ShowDialog()

        tx = fm.TextBox1.Text
        fm.Dispose()

        Return tx
    End Function

#Region "combo box"

    ''' <summary>
    ''' For example "a" &amp; vbCrLf &amp; vbCrLf &amp; "b" yields the items a and b, because empty
    ''' lines are skipped.
    ''' </summary>
    Public Sub SetComboList(cb As ComboBox, listText As String)
        Dim s() = Split(listText, vbCrLf)
        cb.Items.Clear()
        For Each it In s
            If it = "" Then Continue For
            cb.Items.Add(it)
        Next
    End Sub

#End Region

#Region "window"

    Public Sub Formをマウス位置に配置(fm As Form, クライアント領域上端からのY As Integer)
        ' PointToClient of the form's own screen location gives the negative offset of the client
        ' area, so subtracting it turns a client-area Y into a Y measured from the window's outer
        ' edge; X is the form's horizontal centre.
        Dim pos_y As Integer = クライアント領域上端からのY - fm.PointToClient(fm.Location).Y
        Formをマウス位置に配置(fm, New Point(CInt(fm.Size.Width * 0.5), pos_y))
    End Sub

    Public Sub Formをマウス位置に配置(fm As Form, c As Control)
        ' Gives the control's centre relative to the form's outer top-left; after the form moves,
        ' the cursor is put on that centre, so it stays over the same control.
        Dim relative_point As Point = fm.PointToScreen(c.Location + New Size(CInt(c.Width * 0.5), CInt(c.Height * 0.5))) - fm.Location
        Formをマウス位置に配置(fm, relative_point)
        マウスカーソル位置指定(c)
    End Sub

    Public Sub Formをマウス位置に配置(fm As Form, 相対point As Point)
        ' Puts the form so the cursor falls at 相対point inside it, then clamps it into the working
        ' area, which can leave the cursor off that point.
        Dim p As Point = System.Windows.Forms.Cursor.Position - 相対point
        fm.Location = p
        Formを画面内に収める(fm)
    End Sub

    Public Sub マウスカーソル位置指定(c As Control)
        Dim pos As Point
        With c
            pos.X = CInt(.Width / 2)
            pos.Y = CInt(.Height / 2)
            pos = .PointToScreen(pos)
        End With
        マウスカーソル位置指定(pos)
    End Sub

    Public Sub マウスカーソル位置指定(c As Control, 相対位置 As Point)
        Dim pos As Point = c.PointToScreen(相対位置)
        マウスカーソル位置指定(pos)
    End Sub

    Public Sub マウスカーソル位置指定(位置 As Point)
        ' The cursor is hidden while it jumps and shown again afterwards.
        Cursor.Hide()
        Cursor.Position = 位置
        Cursor.Show()
    End Sub

    Public Sub 新Formを右横に配置(myForm As Form, newForm As Form)

        Dim fm As Rectangle
        fm.Size = newForm.Size
        fm.Location = myForm.Location
        ' Starts at myForm's right edge; clamping may pull it back over myForm on a narrow screen.
        fm.X += myForm.Width
        枠を画面内に収める(myForm, fm)

        newForm.Location = fm.Location
    End Sub

    Public Sub 新Formを左横に配置(myForm As Form, newForm As Form)
        Dim fm As Rectangle
        fm.Size = newForm.Size
        fm.X = myForm.Location.X - newForm.Width
        fm.Y = myForm.Location.Y
        枠を画面内に収める(myForm, fm)

        newForm.Location = fm.Location
    End Sub

    Public Sub 新Formを指定位置に配置(myForm As Form, pos As Point, newForm As Form)
        Dim fm As Rectangle
        fm.Size = newForm.Size
        ' pos is in myForm's client coordinates and becomes a screen point.
        fm.Location = myForm.PointToScreen(pos)
        枠を画面内に収める(myForm, fm)

        newForm.Location = fm.Location
    End Sub

    Public Sub Formを画面内に収める(fm As Form)
        Dim f As New Rectangle
        f.Location = fm.Location
        f.Size = fm.Size
        枠を画面内に収める(fm, f)
        fm.Location = f.Location
    End Sub

    Private WO_枠差異 As Point
    Private WO_is枠変更 As Boolean

    Public Sub 枠を画面内に収める(fm As Form, ByRef 枠 As Rectangle)
        Dim screen_rec As Rectangle = Screen.GetWorkingArea(fm)
        ' Shrinking the area by the frame size makes the upper bounds the furthest top-left that
        ' keeps the whole frame inside. Example: area X 0, width 1920, frame width 400 gives a
        ' maximum X of 1520; a frame at X 1700 moves to 1520, and WO_枠差異.X becomes -180.
        screen_rec.Size -= 枠.Size

        Dim p As Point = 枠.Location

        枠.X = Math.Max(枠.X, screen_rec.X)
        枠.X = Math.Min(枠.X, screen_rec.X + screen_rec.Width)
        枠.Y = Math.Max(枠.Y, screen_rec.Y)
        枠.Y = Math.Min(枠.Y, screen_rec.Y + screen_rec.Height)

        ' These fields keep only the latest call's result and are read by 枠移動後マウス位置を修正する.
        WO_is枠変更 = p <> 枠.Location
        WO_枠差異 = 枠.Location - p

    End Sub

    Public Sub 枠移動後マウス位置を修正する()
        ' Moves the cursor by the same offset as the last clamped frame, so it keeps its place on
        ' the form.
        If WO_is枠変更 = False Then Exit Sub
        マウスカーソル位置指定(Cursor.Position + WO_枠差異)
    End Sub

    Public Sub Form画面外時終了(fm As Form)
        Dim p As Point = Cursor.Position
        Dim frec As New Rectangle
        frec.Location = fm.Location
        frec.Size = fm.Size
        ' Closes the form once the cursor is outside its outer bounds.
        If frec.Contains(p) = False Then fm.Close()
    End Sub

#End Region

    Public Function is画像拡張子(ext As String) As Boolean

        ' Expects the extension with its leading dot, as Path.GetExtension gives it; ".JPEG"
        ' becomes "jpeg", is mapped to "jpg", and is accepted.
        ext = Mid(ext, 2).ToLower
        Select Case ext
            Case "jpeg", "jpe" : ext = "jpg"
            Case "tiff" : ext = "tif"
        End Select

        Select Case ext
            Case "jpg", "gif", "bmp", "tif", "png", "wmf", "emf", "ico"
                Return True
            Case Else
                Return False
        End Select
    End Function

    Public Sub 警戒音()
        Media.SystemSounds.Exclamation.Play()
    End Sub

    Public Sub 情報音()
        Media.SystemSounds.Asterisk.Play()
    End Sub

    Public Sub Help(htmlFile_WishoutExtention As String)
        ProcessStart(IO.Path.Combine(IO.Path.Combine(My.Application.Info.DirectoryPath, "doc"), htmlFile_WishoutExtention & ".html"))
    End Sub

    Public Sub ProcessStart(exePath As String)
        Try
            Process.Start(exePath)
        Catch ex As Exception
            MsgOK(exePath & vbCrLf & ex.Message, "Process Start")
        End Try
    End Sub

#Region "drag drop ファイル"

    Public Sub DragEnterSub(e As DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Only the first dropped file is checked; text drops fall through to None.
            If is画像拡張子(IO.Path.GetExtension(DragDropGetPath(e))) Then
                e.Effect = DragDropEffects.Copy
                Exit Sub
            End If
        End If
        e.Effect = DragDropEffects.None

    End Sub

    Public Function DragDropGetPath(e As DragEventArgs) As String
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Only the first path of a multi-file drop is returned; dropped text is returned as it
            ' is.
            Dim d = CType(e.Data.GetData("FileDrop", False), String())
            If d.Length > 0 Then Return d(0)
        ElseIf e.Data.GetDataPresent(DataFormats.Text, True) Then
            Return e.Data.GetData(DataFormats.Text, False)
        End If
        Return ""
    End Function

    Public Sub ClipBoardClear()
        Try
            Clipboard.Clear()
        Catch ex As Exception
            Beep()
        End Try
    End Sub

#End Region

#Region "連番"

    Public Function File連番format(番号 As Integer) As String
        Return 連番format(番号, My.Settings.ff書式, My.Settings.ff接頭, My.Settings.ff接尾)
    End Function

    Public Function Dir連番format(番号 As Integer) As String
        Return 連番format(番号, My.Settings.fd書式, My.Settings.fd接頭, My.Settings.fd接尾)
    End Function

    Public Function 連番format(番号 As Integer, 書式 As String, 接頭 As String, 接尾 As String) As String

        Dim f As String = ""
        Try
            ' Example: 番号 7 with 書式 "000" gives "007", kept because the format starts with a
            ' digit.
            f = Format(番号, 書式)

            ' 数値書式でない場合、日付書式
            If Char.IsDigit(CChar(Mid(書式, 1, 1))) = False Then
                f = Format(Now, f)
            End If
        Catch ex As Exception
            Beep()
            ' On any formatting error the number part becomes a single space, and the prefix and
            ' suffix are still added.
            f = " "
        End Try

        f = 接頭 & f & 接尾
        Return f

    End Function

#End Region

    Public Function ファイルをゴミ箱(path As String) As Boolean

        Try
            ' UICancelOption.ThrowException turns a cancel in the shell dialog into an exception,
            ' so a cancel also shows the message and returns False.
            My.Computer.FileSystem.DeleteFile(path, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.ThrowException)
        Catch ex As Exception
            MsgOK(ex.Message, "delete failure:" & path)
            Return False
        End Try
        Return True

    End Function

#Region "テキストファイルから読み込み"

    Public Function TextRead(filepath As String) As String
        Return TextRead(filepath, System.Text.Encoding.Default)
    End Function

    ''' <summary>
    ''' A failed read shows the error and returns an empty string, so callers cannot tell a failure
    ''' from an empty file.
    ''' </summary>
    Public Function TextRead(filepath As String, encodin As System.Text.Encoding) As String
        Dim fileText As String = ""

        Try
            Using reader As System.IO.StreamReader = New System.IO.StreamReader(filepath, encodin)

                ' ファイル全体を文字列として読み取る
                fileText = reader.ReadToEnd()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "read file error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fileText = ""
        End Try

        TextRead = fileText
    End Function

#End Region

#Region "テキストファイルに書く"

    Public Function TextWrite(writeFilePath As String, 内容 As String) As Boolean
        Return TextWrite(writeFilePath, 内容, System.Text.Encoding.Default)
    End Function

    Public Function TextWrite(writeFilePath As String, 内容 As String, encodin As System.Text.Encoding) As Boolean

        Try
            ' Append is False, so an existing file is overwritten.
            Using stwrite As IO.StreamWriter = New System.IO.StreamWriter(writeFilePath, False, encodin)
                stwrite.Write(内容)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "write file error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Return True
    End Function

#End Region

    Public Function GetMyPath(mydirFile As String) As String
        Return IO.Path.Combine(My.Application.Info.DirectoryPath, mydirFile)
    End Function

    ''' <summary>
    ''' Files marked hidden or system are rejected; GetAttributes is not guarded, so a missing path
    ''' throws to the caller.
    ''' </summary>
    Public Function OKfileAttribute(path As String) As Boolean

        Dim att As FileAttributes = File.GetAttributes(path)
        If (att And FileAttributes.Hidden) = FileAttributes.Hidden Then
            Return False
        ElseIf (att And FileAttributes.System) = FileAttributes.System Then
            Return False
        End If
        Return True

    End Function

End Module
