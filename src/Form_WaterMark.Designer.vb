<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_WaterMark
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_WaterMark))
        Me.LabelMsg = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button透かし画像ファイル = New System.Windows.Forms.Button()
        Me.Labelマーク位置縦 = New System.Windows.Forms.Label()
        Me.Label7Ps = New System.Windows.Forms.Label()
        Me.LabelPs = New System.Windows.Forms.Label()
        Me.Labelマーク位置横 = New System.Windows.Forms.Label()
        Me.Label透かし表示サイズ率 = New System.Windows.Forms.Label()
        Me.Label透かしマーク位置 = New System.Windows.Forms.Label()
        Me.Label透かし表示度 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Labelマーク位置縦ps = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button見本変更 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button_Help = New System.Windows.Forms.Button()
        Me.NumericUpDownマークサイズ率 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown表示率 = New System.Windows.Forms.NumericUpDown()
        Me.Numericマーク位置横 = New System.Windows.Forms.NumericUpDown()
        Me.Numericマーク位置縦 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox_MarkFile = New System.Windows.Forms.ComboBox()
        Me.ComboBox位置 = New System.Windows.Forms.ComboBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownマークサイズ率, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown表示率, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numericマーク位置横, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numericマーク位置縦, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelMsg
        '
        resources.ApplyResources(Me.LabelMsg, "LabelMsg")
        Me.LabelMsg.BackColor = System.Drawing.Color.White
        Me.LabelMsg.ForeColor = System.Drawing.Color.Red
        Me.LabelMsg.Name = "LabelMsg"
        '
        'Button_OK
        '
        resources.ApplyResources(Me.Button_OK, "Button_OK")
        Me.Button_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button透かし画像ファイル
        '
        Me.Button透かし画像ファイル.BackColor = System.Drawing.Color.Transparent
        Me.Button透かし画像ファイル.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button透かし画像ファイル.FlatAppearance.BorderSize = 0
        Me.Button透かし画像ファイル.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.Button透かし画像ファイル, "Button透かし画像ファイル")
        Me.Button透かし画像ファイル.ForeColor = System.Drawing.Color.Blue
        Me.Button透かし画像ファイル.Name = "Button透かし画像ファイル"
        Me.Button透かし画像ファイル.UseVisualStyleBackColor = False
        '
        'Labelマーク位置縦
        '
        resources.ApplyResources(Me.Labelマーク位置縦, "Labelマーク位置縦")
        Me.Labelマーク位置縦.BackColor = System.Drawing.Color.Transparent
        Me.Labelマーク位置縦.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Labelマーク位置縦.Name = "Labelマーク位置縦"
        '
        'Label7Ps
        '
        resources.ApplyResources(Me.Label7Ps, "Label7Ps")
        Me.Label7Ps.Name = "Label7Ps"
        '
        'LabelPs
        '
        resources.ApplyResources(Me.LabelPs, "LabelPs")
        Me.LabelPs.Name = "LabelPs"
        '
        'Labelマーク位置横
        '
        resources.ApplyResources(Me.Labelマーク位置横, "Labelマーク位置横")
        Me.Labelマーク位置横.BackColor = System.Drawing.Color.Transparent
        Me.Labelマーク位置横.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Labelマーク位置横.Name = "Labelマーク位置横"
        '
        'Label透かし表示サイズ率
        '
        resources.ApplyResources(Me.Label透かし表示サイズ率, "Label透かし表示サイズ率")
        Me.Label透かし表示サイズ率.BackColor = System.Drawing.Color.Transparent
        Me.Label透かし表示サイズ率.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label透かし表示サイズ率.Name = "Label透かし表示サイズ率"
        '
        'Label透かしマーク位置
        '
        resources.ApplyResources(Me.Label透かしマーク位置, "Label透かしマーク位置")
        Me.Label透かしマーク位置.BackColor = System.Drawing.Color.Transparent
        Me.Label透かしマーク位置.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label透かしマーク位置.Name = "Label透かしマーク位置"
        '
        'Label透かし表示度
        '
        resources.ApplyResources(Me.Label透かし表示度, "Label透かし表示度")
        Me.Label透かし表示度.BackColor = System.Drawing.Color.Transparent
        Me.Label透かし表示度.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label透かし表示度.Name = "Label透かし表示度"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Name = "Label1"
        '
        'Labelマーク位置縦ps
        '
        resources.ApplyResources(Me.Labelマーク位置縦ps, "Labelマーク位置縦ps")
        Me.Labelマーク位置縦ps.BackColor = System.Drawing.Color.Transparent
        Me.Labelマーク位置縦ps.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Labelマーク位置縦ps.Name = "Labelマーク位置縦ps"
        '
        'Button見本変更
        '
        resources.ApplyResources(Me.Button見本変更, "Button見本変更")
        Me.Button見本変更.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button見本変更.Name = "Button見本変更"
        Me.Button見本変更.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Button_Help
        '
        Me.Button_Help.FlatAppearance.BorderSize = 0
        Me.Button_Help.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        resources.ApplyResources(Me.Button_Help, "Button_Help")
        Me.Button_Help.Name = "Button_Help"
        Me.Button_Help.UseVisualStyleBackColor = True
        '
        'NumericUpDownマークサイズ率
        '
        resources.ApplyResources(Me.NumericUpDownマークサイズ率, "NumericUpDownマークサイズ率")
        Me.NumericUpDownマークサイズ率.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "mrkサイズ率", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownマークサイズ率.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownマークサイズ率.Name = "NumericUpDownマークサイズ率"
        Me.NumericUpDownマークサイズ率.Value = My.MySettings.Default.mrkサイズ率
        '
        'NumericUpDown表示率
        '
        resources.ApplyResources(Me.NumericUpDown表示率, "NumericUpDown表示率")
        Me.NumericUpDown表示率.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "mrk表示率", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDown表示率.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown表示率.Name = "NumericUpDown表示率"
        Me.NumericUpDown表示率.Value = My.MySettings.Default.mrk表示率
        '
        'Numericマーク位置横
        '
        resources.ApplyResources(Me.Numericマーク位置横, "Numericマーク位置横")
        Me.Numericマーク位置横.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "mrk位置率横", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Numericマーク位置横.Name = "Numericマーク位置横"
        Me.Numericマーク位置横.Value = My.MySettings.Default.mrk位置率横
        '
        'Numericマーク位置縦
        '
        resources.ApplyResources(Me.Numericマーク位置縦, "Numericマーク位置縦")
        Me.Numericマーク位置縦.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "mrk位置率縦", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Numericマーク位置縦.Name = "Numericマーク位置縦"
        Me.Numericマーク位置縦.Value = My.MySettings.Default.mrk位置率縦
        '
        'ComboBox_MarkFile
        '
        resources.ApplyResources(Me.ComboBox_MarkFile, "ComboBox_MarkFile")
        Me.ComboBox_MarkFile.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "mrkFileName", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBox_MarkFile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_MarkFile.FormattingEnabled = True
        Me.ComboBox_MarkFile.Name = "ComboBox_MarkFile"
        Me.ComboBox_MarkFile.Text = My.MySettings.Default.mrkFileName
        '
        'ComboBox位置
        '
        resources.ApplyResources(Me.ComboBox位置, "ComboBox位置")
        Me.ComboBox位置.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "mrk位置", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBox位置.Items.AddRange(New Object() {resources.GetString("ComboBox位置.Items"), resources.GetString("ComboBox位置.Items1"), resources.GetString("ComboBox位置.Items2"), resources.GetString("ComboBox位置.Items3"), resources.GetString("ComboBox位置.Items4"), resources.GetString("ComboBox位置.Items5"), resources.GetString("ComboBox位置.Items6"), resources.GetString("ComboBox位置.Items7"), resources.GetString("ComboBox位置.Items8")})
        Me.ComboBox位置.Name = "ComboBox位置"
        Me.ComboBox位置.Text = My.MySettings.Default.mrk位置
        '
        'Form_WaterMark
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.Button_Help)
        Me.Controls.Add(Me.Button見本変更)
        Me.Controls.Add(Me.LabelMsg)
        Me.Controls.Add(Me.NumericUpDownマークサイズ率)
        Me.Controls.Add(Me.NumericUpDown表示率)
        Me.Controls.Add(Me.Numericマーク位置横)
        Me.Controls.Add(Me.Numericマーク位置縦)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.ComboBox_MarkFile)
        Me.Controls.Add(Me.Button透かし画像ファイル)
        Me.Controls.Add(Me.Labelマーク位置縦)
        Me.Controls.Add(Me.Label7Ps)
        Me.Controls.Add(Me.ComboBox位置)
        Me.Controls.Add(Me.LabelPs)
        Me.Controls.Add(Me.Labelマーク位置横)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Labelマーク位置縦ps)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label透かし表示サイズ率)
        Me.Controls.Add(Me.Label透かしマーク位置)
        Me.Controls.Add(Me.Label透かし表示度)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_WaterMark"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownマークサイズ率, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown表示率, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numericマーク位置横, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numericマーク位置縦, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NumericUpDownマークサイズ率 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown表示率 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numericマーク位置横 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numericマーク位置縦 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelMsg As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents ComboBox_MarkFile As System.Windows.Forms.ComboBox
    Friend WithEvents Button透かし画像ファイル As System.Windows.Forms.Button
    Friend WithEvents Labelマーク位置縦 As System.Windows.Forms.Label
    Friend WithEvents Label7Ps As System.Windows.Forms.Label
    Friend WithEvents ComboBox位置 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelPs As System.Windows.Forms.Label
    Friend WithEvents Labelマーク位置横 As System.Windows.Forms.Label
    Friend WithEvents Label透かし表示サイズ率 As System.Windows.Forms.Label
    Friend WithEvents Label透かしマーク位置 As System.Windows.Forms.Label
    Friend WithEvents Label透かし表示度 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Labelマーク位置縦ps As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button見本変更 As System.Windows.Forms.Button
    Friend WithEvents Button_Help As System.Windows.Forms.Button
End Class
