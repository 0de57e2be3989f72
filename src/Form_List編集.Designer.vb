<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_List編集
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_List編集))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button閉じる = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.Name = "TextBox1"
        resources.ApplyResources(Me.Button閉じる, "Button閉じる")
        Me.Button閉じる.Name = "Button閉じる"
        Me.Button閉じる.UseVisualStyleBackColor = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button閉じる)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_List編集"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Button閉じる As Button
End Class
