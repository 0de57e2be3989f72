<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_File名連番指示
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_File名連番指示))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button0 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button閉じる = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox表現 = New System.Windows.Forms.TextBox()
        Me.combo書式 = New System.Windows.Forms.ComboBox()
        Me.接尾文字 = New System.Windows.Forms.TextBox()
        Me.接頭文字 = New System.Windows.Forms.TextBox()
        Me.開始番号 = New System.Windows.Forms.NumericUpDown()
        Me.ButtonHelp = New System.Windows.Forms.Button()
        Me.LabelFormat = New System.Windows.Forms.Label()
        CType(Me.開始番号, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Name = "Label1"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Green
        Me.Label4.Name = "Label4"
        '
        'Button0
        '
        resources.ApplyResources(Me.Button0, "Button0")
        Me.Button0.Name = "Button0"
        Me.Button0.UseVisualStyleBackColor = True
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Button閉じる
        '
        resources.ApplyResources(Me.Button閉じる, "Button閉じる")
        Me.Button閉じる.Name = "Button閉じる"
        Me.Button閉じる.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.Name = "Label2"
        '
        'TextBox表現
        '
        resources.ApplyResources(Me.TextBox表現, "TextBox表現")
        Me.TextBox表現.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox表現.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox表現.ForeColor = System.Drawing.Color.Blue
        Me.TextBox表現.Name = "TextBox表現"
        Me.TextBox表現.ReadOnly = True
        Me.TextBox表現.TabStop = False
        '
        'combo書式
        '
        resources.ApplyResources(Me.combo書式, "combo書式")
        Me.combo書式.Name = "combo書式"
        '
        '接尾文字
        '
        resources.ApplyResources(Me.接尾文字, "接尾文字")
        Me.接尾文字.Name = "接尾文字"
        '
        '接頭文字
        '
        resources.ApplyResources(Me.接頭文字, "接頭文字")
        Me.接頭文字.Name = "接頭文字"
        '
        '開始番号
        '
        resources.ApplyResources(Me.開始番号, "開始番号")
        Me.開始番号.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.開始番号.Name = "開始番号"
        Me.開始番号.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ButtonHelp
        '
        resources.ApplyResources(Me.ButtonHelp, "ButtonHelp")
        Me.ButtonHelp.FlatAppearance.BorderSize = 0
        Me.ButtonHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.ButtonHelp.Image = My.Resources.Resources.Help_24x24
        Me.ButtonHelp.Name = "ButtonHelp"
        Me.ButtonHelp.TabStop = False
        Me.ButtonHelp.UseVisualStyleBackColor = True
        '
        'LabelFormat
        '
        Me.LabelFormat.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.LabelFormat, "LabelFormat")
        Me.LabelFormat.ForeColor = System.Drawing.Color.Green
        Me.LabelFormat.Name = "LabelFormat"
        '
        'Form_File名連番指示
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Azure
        Me.Controls.Add(Me.LabelFormat)
        Me.Controls.Add(Me.ButtonHelp)
        Me.Controls.Add(Me.TextBox表現)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button0)
        Me.Controls.Add(Me.combo書式)
        Me.Controls.Add(Me.Button閉じる)
        Me.Controls.Add(Me.接尾文字)
        Me.Controls.Add(Me.接頭文字)
        Me.Controls.Add(Me.開始番号)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_File名連番指示"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.開始番号, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents 開始番号 As System.Windows.Forms.NumericUpDown
    Friend WithEvents combo書式 As System.Windows.Forms.ComboBox
    Friend WithEvents 接頭文字 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents 接尾文字 As System.Windows.Forms.TextBox
    Friend WithEvents Button0 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button閉じる As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox表現 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonHelp As System.Windows.Forms.Button
    Friend WithEvents LabelFormat As System.Windows.Forms.Label
End Class
