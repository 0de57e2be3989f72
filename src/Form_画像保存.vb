' Dialog for entering a save name: when My.Settings.ff連番名化 is on, a number spinner and reset
' button appear, and each spinner change rewrites the name box through File連番format.
Imports System.Windows.Forms

Public Class Form_画像保存

    Private Sub Form_画像保存_Load(sender As Object, e As EventArgs) Handles Me.Load
        NumericUpDown1.Visible = My.Settings.ff連番名化
        Button1.Visible = My.Settings.ff連番名化
        Formをマウス位置に配置(Me, OK_Button1)
    End Sub

    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        名前TextBox.Text = File連番format(NumericUpDown1.Value)
    End Sub

    Private Sub OK_Button1_Click(sender As Object, e As EventArgs) Handles OK_Button1.Click

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' This fires ValueChanged and so refills the name, unless the value is already 1.
        NumericUpDown1.Value = 1
    End Sub
End Class
