' Stand-in for My.Computer.FileSystem.DeleteFile as Form_設定呼出 and Module1.ファイルをゴミ箱 call it:
' Mono's VB runtime throws DirectoryNotFoundException there for a file that exists. This partial
' My.MyComputer shadows FileSystem, so the calls stay as they are. SendToRecycleBin moves the file
' into the desktop trash (XDG_DATA_HOME, else ~/.local/share, then Trash/files), with its
' Trash/info/NAME.trashinfo; no dialog is shown.
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As New ゴミ箱FileSystem
    End Class

    Friend Class ゴミ箱FileSystem
        Public Sub DeleteFile(file As String, showUI As FileIO.UIOption, recycle As FileIO.RecycleOption, Optional onUserCancel As FileIO.UICancelOption = FileIO.UICancelOption.ThrowException)
            If IO.File.Exists(file) = False Then Throw New IO.FileNotFoundException(file)
            If recycle = FileIO.RecycleOption.DeletePermanently Then
                IO.File.Delete(file)
                Return
            End If
            Dim data As String = Environment.GetEnvironmentVariable("XDG_DATA_HOME")
            If String.IsNullOrEmpty(data) Then data = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".local", "share")
            Dim files As String = IO.Directory.CreateDirectory(IO.Path.Combine(data, "Trash", "files")).FullName
            Dim info As String = IO.Directory.CreateDirectory(IO.Path.Combine(data, "Trash", "info")).FullName
            ' A name already in the trash gets a number, as file managers do.
            Dim name As String = IO.Path.GetFileName(file)
            Dim n As Integer = 1
            Do While IO.File.Exists(IO.Path.Combine(files, name)) OrElse IO.File.Exists(IO.Path.Combine(info, name & ".trashinfo"))
                name = IO.Path.GetFileNameWithoutExtension(file) & "." & n & IO.Path.GetExtension(file)
                n += 1
            Loop
            IO.File.WriteAllText(IO.Path.Combine(info, name & ".trashinfo"), "[Trash Info]" & vbLf & "Path=" & Uri.EscapeUriString(IO.Path.GetFullPath(file)) & vbLf & "DeletionDate=" & Now.ToString("yyyy-MM-ddTHH:mm:ss") & vbLf)
            IO.File.Move(file, IO.Path.Combine(files, name))
        End Sub
    End Class
End Namespace
