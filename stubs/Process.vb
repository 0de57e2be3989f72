' Stand-in for Process.Start(path) as Module1.ProcessStart calls it: Mono's shell execute cannot
' open a document or a folder here (it fails with "Access denied"), so the path is handed to
' xdg-open (Debian's xdg-utils), which opens it in the desktop's browser or file manager. A path
' that is not there throws the Win32Exception (file not found) that Process.Start throws for it.
Friend NotInheritable Class Process
    Public Shared Function Start(path As String) As Diagnostics.Process
        If IO.File.Exists(path) = False AndAlso IO.Directory.Exists(path) = False Then Throw New ComponentModel.Win32Exception(2)
        Return Diagnostics.Process.Start(New ProcessStartInfo("xdg-open", """" & path & """") With {.UseShellExecute = False})
    End Function
End Class
