Public Class Form_MsgBox
    ''' <summary>
    ''' True: only the OK button is shown.
    ''' </summary>
    Public OKonley As Boolean = False
    ''' <summary>
    ''' True: the buttons read Yes and No; Yes returns OK as the OK button does.
    ''' </summary>
    Public isYesNo As Boolean = False

    Private Sub Form_MsgBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ButtonCancel.Visible = Not OKonley
        If isYesNo Then
            ButtonOK.Text = "Yes"
            ButtonCancel.Text = "No"
        End If
        ButtonOK.Select()
    End Sub
End Class
