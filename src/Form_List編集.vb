Public Class Form_List編集
    Private Sub Button閉じる_Click(sender As Object, e As EventArgs) Handles Button閉じる.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Mono's TextBox ends a typed line with LF alone; SetComboList splits on CRLF, so the text is
    ''' handed back with CRLF line ends however the dialog closes.
    ''' </summary>
    Private Sub Form_List編集_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        TextBox1.Text = TextBox1.Text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
    End Sub
End Class
