Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Hands the command line ("NAME" /flags, as Form_bat作成 writes it) to the main window.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Form画像一括copy.起動引数 = e.CommandLine
        End Sub
    End Class
End Namespace
