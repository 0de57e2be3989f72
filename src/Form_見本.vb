''' <summary>
''' Form that stores its normal-state size on close, clears FM_見本isOpen, and closes its owner when C
''' is pressed.
''' </summary>
Public Class Form_見本
    Private Sub Form_Mark見本_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Form_Mark見本_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        ' A minimized or maximized size is never saved.
        If Me.WindowState = FormWindowState.Normal AndAlso
            Me.Size <> My.Settings.mkdSize Then
            My.Settings.mkdSize = Me.Size
        End If
        FM_見本isOpen = False
    End Sub

    Private Sub OpenWaterMark()
    End Sub

    Private Sub Form_Mark見本_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        ' KeyData includes modifiers, so Shift+C does not match Keys.C; an owner must be set, or
        ' Me.Owner is Nothing.
        Select Case e.KeyData
        Case Keys.C
            Me.Owner.Close()
        Case Keys.Back
                '何もしない。

        End Select

    End Sub
End Class
