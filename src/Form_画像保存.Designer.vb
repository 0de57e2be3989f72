<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_画像保存
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_画像保存))
        Me.OK_Button1 = New System.Windows.Forms.Button()
        Me.Cancel_Button1 = New System.Windows.Forms.Button()
        Me.名前TextBox = New System.Windows.Forms.TextBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label拡張子 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OK_Button1
        '
        resources.ApplyResources(Me.OK_Button1, "OK_Button1")
        Me.OK_Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button1.Name = "OK_Button1"
        Me.OK_Button1.UseVisualStyleBackColor = True
        '
        'Cancel_Button1
        '
        Me.Cancel_Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.Cancel_Button1, "Cancel_Button1")
        Me.Cancel_Button1.Name = "Cancel_Button1"
        Me.Cancel_Button1.UseVisualStyleBackColor = True
        '
        '名前TextBox
        '
        resources.ApplyResources(Me.名前TextBox, "名前TextBox")
        Me.名前TextBox.Name = "名前TextBox"
        '
        'NumericUpDown1
        '
        resources.ApplyResources(Me.NumericUpDown1, "NumericUpDown1")
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label拡張子
        '
        resources.ApplyResources(Me.Label拡張子, "Label拡張子")
        Me.Label拡張子.Name = "Label拡張子"
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form_画像保存
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label拡張子)
        Me.Controls.Add(Me.OK_Button1)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.名前TextBox)
        Me.Controls.Add(Me.Cancel_Button1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form_画像保存"
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents OK_Button1 As Button
    Friend WithEvents Cancel_Button1 As Button
    Friend WithEvents 名前TextBox As TextBox
    Friend WithEvents NumericUpDown1 As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents Label拡張子 As Label
    Friend WithEvents Button1 As Button
End Class
