<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_bat作成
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
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Form_bat作成))
        Me.TextBox作成フォルダ = New System.Windows.Forms.TextBox()
        Me.TextBox作成ファイル名 = New System.Windows.Forms.TextBox()
        Me.CheckBox起動後即実行 = New System.Windows.Forms.CheckBox()
        Me.CheckBox実行後即終了 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button_バッチファイル作成 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label設定名 = New System.Windows.Forms.Label()
        Me.Button_Help = New System.Windows.Forms.Button()
        Me.CheckBoxB = New System.Windows.Forms.CheckBox()
        Me.CheckBoxT = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button_ショート作成 = New System.Windows.Forms.Button()
        Me.Label拡張子 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TextBox作成フォルダ
        '
        resources.ApplyResources(Me.TextBox作成フォルダ, "TextBox作成フォルダ")
        Me.TextBox作成フォルダ.ForeColor = System.Drawing.Color.Black
        Me.TextBox作成フォルダ.Name = "TextBox作成フォルダ"
        '
        'TextBox作成ファイル名
        '
        Me.TextBox作成ファイル名.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TextBox作成ファイル名, "TextBox作成ファイル名")
        Me.TextBox作成ファイル名.Name = "TextBox作成ファイル名"
        '
        'CheckBox起動後即実行
        '
        resources.ApplyResources(Me.CheckBox起動後即実行, "CheckBox起動後即実行")
        Me.CheckBox起動後即実行.Checked = My.MySettings.Default.bat_j
        Me.CheckBox起動後即実行.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "bat_j", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox起動後即実行.ForeColor = System.Drawing.Color.Black
        Me.CheckBox起動後即実行.Name = "CheckBox起動後即実行"
        Me.CheckBox起動後即実行.UseVisualStyleBackColor = True
        '
        'CheckBox実行後即終了
        '
        resources.ApplyResources(Me.CheckBox実行後即終了, "CheckBox実行後即終了")
        Me.CheckBox実行後即終了.Checked = My.MySettings.Default.bat_x
        Me.CheckBox実行後即終了.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "bat_x", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox実行後即終了.ForeColor = System.Drawing.Color.Black
        Me.CheckBox実行後即終了.Name = "CheckBox実行後即終了"
        Me.CheckBox実行後即終了.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Name = "Label2"
        '
        'Button_バッチファイル作成
        '
        resources.ApplyResources(Me.Button_バッチファイル作成, "Button_バッチファイル作成")
        Me.Button_バッチファイル作成.Name = "Button_バッチファイル作成"
        Me.Button_バッチファイル作成.UseVisualStyleBackColor = True
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Name = "Label5"
        '
        'Label設定名
        '
        resources.ApplyResources(Me.Label設定名, "Label設定名")
        Me.Label設定名.ForeColor = System.Drawing.Color.Red
        Me.Label設定名.Name = "Label設定名"
        '
        'Button_Help
        '
        Me.Button_Help.FlatAppearance.BorderSize = 0
        Me.Button_Help.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        resources.ApplyResources(Me.Button_Help, "Button_Help")
        Me.Button_Help.Image = My.Resources.Resources.Help_24x24
        Me.Button_Help.Name = "Button_Help"
        Me.Button_Help.UseVisualStyleBackColor = True
        '
        'CheckBoxB
        '
        resources.ApplyResources(Me.CheckBoxB, "CheckBoxB")
        Me.CheckBoxB.Checked = My.MySettings.Default.bat_b
        Me.CheckBoxB.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "bat_b", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxB.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxB.Name = "CheckBoxB"
        Me.CheckBoxB.UseVisualStyleBackColor = True
        '
        'CheckBoxT
        '
        resources.ApplyResources(Me.CheckBoxT, "CheckBoxT")
        Me.CheckBoxT.Checked = My.MySettings.Default.bat_t
        Me.CheckBoxT.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "bat_t", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxT.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxT.Name = "CheckBoxT"
        Me.CheckBoxT.UseVisualStyleBackColor = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Name = "Label4"
        '
        'Button_ショート作成
        '
        resources.ApplyResources(Me.Button_ショート作成, "Button_ショート作成")
        Me.Button_ショート作成.Name = "Button_ショート作成"
        Me.Button_ショート作成.UseVisualStyleBackColor = True
        '
        'Label拡張子
        '
        resources.ApplyResources(Me.Label拡張子, "Label拡張子")
        Me.Label拡張子.Name = "Label拡張子"
        '
        'Form_bat作成
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.Button_ショート作成)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CheckBoxT)
        Me.Controls.Add(Me.CheckBoxB)
        Me.Controls.Add(Me.Button_Help)
        Me.Controls.Add(Me.Label設定名)
        Me.Controls.Add(Me.Button_バッチファイル作成)
        Me.Controls.Add(Me.Label拡張子)
        Me.Controls.Add(Me.CheckBox実行後即終了)
        Me.Controls.Add(Me.CheckBox起動後即実行)
        Me.Controls.Add(Me.TextBox作成ファイル名)
        Me.Controls.Add(Me.TextBox作成フォルダ)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_bat作成"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox作成フォルダ As System.Windows.Forms.TextBox
    Friend WithEvents TextBox作成ファイル名 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox起動後即実行 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox実行後即終了 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button_バッチファイル作成 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label設定名 As System.Windows.Forms.Label
    Friend WithEvents Button_Help As System.Windows.Forms.Button
    Friend WithEvents CheckBoxB As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxT As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button_ショート作成 As System.Windows.Forms.Button
    Friend WithEvents Label拡張子 As System.Windows.Forms.Label
End Class
