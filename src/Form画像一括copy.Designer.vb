<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form画像一括copy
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form画像一括copy))
        Me.Label対象folder = New System.Windows.Forms.Label()
        Me.ComboBox対象folder = New System.Windows.Forms.ComboBox()
        Me.Button対象folder参照 = New System.Windows.Forms.Button()
        Me.Button対象folder開く = New System.Windows.Forms.Button()
        Me.Label保存folder = New System.Windows.Forms.Label()
        Me.ComboBox保存folder = New System.Windows.Forms.ComboBox()
        Me.Button保存folder参照 = New System.Windows.Forms.Button()
        Me.Button保存folder開く = New System.Windows.Forms.Button()
        Me.Labelピクセル = New System.Windows.Forms.Label()
        Me.ComboBoxピクセル = New System.Windows.Forms.ComboBox()
        Me.CheckBox拡大 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxWatermark = New System.Windows.Forms.CheckBox()
        Me.ButtonWatermark = New System.Windows.Forms.Button()
        Me.CheckBoxFile連番 = New System.Windows.Forms.CheckBox()
        Me.ButtonFile連番 = New System.Windows.Forms.Button()
        Me.CheckBoxFolder連番 = New System.Windows.Forms.CheckBox()
        Me.ButtonFolder連番 = New System.Windows.Forms.Button()
        Me.Button実行 = New System.Windows.Forms.Button()
        Me.Label設定名 = New System.Windows.Forms.Label()
        Me.TextBox設定名 = New System.Windows.Forms.TextBox()
        Me.Button設定保存 = New System.Windows.Forms.Button()
        Me.Button設定呼出 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label対象folder
        '
        resources.ApplyResources(Me.Label対象folder, "Label対象folder")
        Me.Label対象folder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label対象folder.ForeColor = System.Drawing.Color.Green
        Me.Label対象folder.Name = "Label対象folder"
        '
        'ComboBox対象folder
        '
        resources.ApplyResources(Me.ComboBox対象folder, "ComboBox対象folder")
        Me.ComboBox対象folder.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "対象folder", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBox対象folder.FormattingEnabled = True
        Me.ComboBox対象folder.Name = "ComboBox対象folder"
        Me.ComboBox対象folder.Text = My.MySettings.Default.対象folder
        '
        'Button対象folder参照
        '
        resources.ApplyResources(Me.Button対象folder参照, "Button対象folder参照")
        Me.Button対象folder参照.Name = "Button対象folder参照"
        Me.Button対象folder参照.UseVisualStyleBackColor = True
        '
        'Button対象folder開く
        '
        resources.ApplyResources(Me.Button対象folder開く, "Button対象folder開く")
        Me.Button対象folder開く.Name = "Button対象folder開く"
        Me.Button対象folder開く.UseVisualStyleBackColor = True
        '
        'Label保存folder
        '
        resources.ApplyResources(Me.Label保存folder, "Label保存folder")
        Me.Label保存folder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label保存folder.ForeColor = System.Drawing.Color.Green
        Me.Label保存folder.Name = "Label保存folder"
        '
        'ComboBox保存folder
        '
        resources.ApplyResources(Me.ComboBox保存folder, "ComboBox保存folder")
        Me.ComboBox保存folder.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "保存folder", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBox保存folder.FormattingEnabled = True
        Me.ComboBox保存folder.Name = "ComboBox保存folder"
        Me.ComboBox保存folder.Text = My.MySettings.Default.保存folder
        '
        'Button保存folder参照
        '
        resources.ApplyResources(Me.Button保存folder参照, "Button保存folder参照")
        Me.Button保存folder参照.Name = "Button保存folder参照"
        Me.Button保存folder参照.UseVisualStyleBackColor = True
        '
        'Button保存folder開く
        '
        resources.ApplyResources(Me.Button保存folder開く, "Button保存folder開く")
        Me.Button保存folder開く.Name = "Button保存folder開く"
        Me.Button保存folder開く.UseVisualStyleBackColor = True
        '
        'Labelピクセル
        '
        resources.ApplyResources(Me.Labelピクセル, "Labelピクセル")
        Me.Labelピクセル.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Labelピクセル.ForeColor = System.Drawing.Color.Green
        Me.Labelピクセル.Name = "Labelピクセル"
        '
        'ComboBoxピクセル
        '
        resources.ApplyResources(Me.ComboBoxピクセル, "ComboBoxピクセル")
        Me.ComboBoxピクセル.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "ピクセル", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBoxピクセル.FormattingEnabled = True
        Me.ComboBoxピクセル.Name = "ComboBoxピクセル"
        Me.ComboBoxピクセル.Text = My.MySettings.Default.ピクセル
        '
        'CheckBox拡大
        '
        resources.ApplyResources(Me.CheckBox拡大, "CheckBox拡大")
        Me.CheckBox拡大.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "拡大", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox拡大.Name = "CheckBox拡大"
        Me.CheckBox拡大.UseVisualStyleBackColor = True
        Me.CheckBox拡大.Checked = My.MySettings.Default.拡大
        '
        'CheckBoxWatermark
        '
        resources.ApplyResources(Me.CheckBoxWatermark, "CheckBoxWatermark")
        Me.CheckBoxWatermark.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "mrk有効", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxWatermark.Name = "CheckBoxWatermark"
        Me.CheckBoxWatermark.UseVisualStyleBackColor = True
        Me.CheckBoxWatermark.Checked = My.MySettings.Default.mrk有効
        '
        'ButtonWatermark
        '
        resources.ApplyResources(Me.ButtonWatermark, "ButtonWatermark")
        Me.ButtonWatermark.Name = "ButtonWatermark"
        Me.ButtonWatermark.UseVisualStyleBackColor = True
        '
        'CheckBoxFile連番
        '
        resources.ApplyResources(Me.CheckBoxFile連番, "CheckBoxFile連番")
        Me.CheckBoxFile連番.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ff連番名化", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxFile連番.Name = "CheckBoxFile連番"
        Me.CheckBoxFile連番.UseVisualStyleBackColor = True
        Me.CheckBoxFile連番.Checked = My.MySettings.Default.ff連番名化
        '
        'ButtonFile連番
        '
        resources.ApplyResources(Me.ButtonFile連番, "ButtonFile連番")
        Me.ButtonFile連番.Name = "ButtonFile連番"
        Me.ButtonFile連番.UseVisualStyleBackColor = True
        '
        'CheckBoxFolder連番
        '
        resources.ApplyResources(Me.CheckBoxFolder連番, "CheckBoxFolder連番")
        Me.CheckBoxFolder連番.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "fd連番名化", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxFolder連番.Name = "CheckBoxFolder連番"
        Me.CheckBoxFolder連番.UseVisualStyleBackColor = True
        Me.CheckBoxFolder連番.Checked = My.MySettings.Default.fd連番名化
        '
        'ButtonFolder連番
        '
        resources.ApplyResources(Me.ButtonFolder連番, "ButtonFolder連番")
        Me.ButtonFolder連番.Name = "ButtonFolder連番"
        Me.ButtonFolder連番.UseVisualStyleBackColor = True
        '
        'Button実行
        '
        resources.ApplyResources(Me.Button実行, "Button実行")
        Me.Button実行.Name = "Button実行"
        Me.Button実行.UseVisualStyleBackColor = True
        '
        'Label設定名
        '
        resources.ApplyResources(Me.Label設定名, "Label設定名")
        Me.Label設定名.Name = "Label設定名"
        '
        'TextBox設定名
        '
        resources.ApplyResources(Me.TextBox設定名, "TextBox設定名")
        Me.TextBox設定名.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "設定名", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox設定名.Name = "TextBox設定名"
        Me.TextBox設定名.Text = My.MySettings.Default.設定名
        '
        'Button設定保存
        '
        resources.ApplyResources(Me.Button設定保存, "Button設定保存")
        Me.Button設定保存.Name = "Button設定保存"
        Me.Button設定保存.UseVisualStyleBackColor = True
        '
        'Button設定呼出
        '
        resources.ApplyResources(Me.Button設定呼出, "Button設定呼出")
        Me.Button設定呼出.Name = "Button設定呼出"
        Me.Button設定呼出.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabStop = False
        '
        'Form画像一括copy
        '
        resources.ApplyResources(Me, "$this")
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button設定呼出)
        Me.Controls.Add(Me.Button設定保存)
        Me.Controls.Add(Me.TextBox設定名)
        Me.Controls.Add(Me.Label設定名)
        Me.Controls.Add(Me.Button実行)
        Me.Controls.Add(Me.ButtonFolder連番)
        Me.Controls.Add(Me.CheckBoxFolder連番)
        Me.Controls.Add(Me.ButtonFile連番)
        Me.Controls.Add(Me.CheckBoxFile連番)
        Me.Controls.Add(Me.ButtonWatermark)
        Me.Controls.Add(Me.CheckBoxWatermark)
        Me.Controls.Add(Me.CheckBox拡大)
        Me.Controls.Add(Me.ComboBoxピクセル)
        Me.Controls.Add(Me.Labelピクセル)
        Me.Controls.Add(Me.Button保存folder開く)
        Me.Controls.Add(Me.Button保存folder参照)
        Me.Controls.Add(Me.ComboBox保存folder)
        Me.Controls.Add(Me.Label保存folder)
        Me.Controls.Add(Me.Button対象folder開く)
        Me.Controls.Add(Me.Button対象folder参照)
        Me.Controls.Add(Me.ComboBox対象folder)
        Me.Controls.Add(Me.Label対象folder)
        Me.MaximizeBox = False
        Me.Name = "Form画像一括copy"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label対象folder As System.Windows.Forms.Label
    Friend WithEvents ComboBox対象folder As System.Windows.Forms.ComboBox
    Friend WithEvents Button対象folder参照 As System.Windows.Forms.Button
    Friend WithEvents Button対象folder開く As System.Windows.Forms.Button
    Friend WithEvents Label保存folder As System.Windows.Forms.Label
    Friend WithEvents ComboBox保存folder As System.Windows.Forms.ComboBox
    Friend WithEvents Button保存folder参照 As System.Windows.Forms.Button
    Friend WithEvents Button保存folder開く As System.Windows.Forms.Button
    Friend WithEvents Labelピクセル As System.Windows.Forms.Label
    Friend WithEvents ComboBoxピクセル As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox拡大 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxWatermark As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonWatermark As System.Windows.Forms.Button
    Friend WithEvents CheckBoxFile連番 As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonFile連番 As System.Windows.Forms.Button
    Friend WithEvents CheckBoxFolder連番 As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonFolder連番 As System.Windows.Forms.Button
    Friend WithEvents Button実行 As System.Windows.Forms.Button
    Friend WithEvents Label設定名 As System.Windows.Forms.Label
    Friend WithEvents TextBox設定名 As System.Windows.Forms.TextBox
    Friend WithEvents Button設定保存 As System.Windows.Forms.Button
    Friend WithEvents Button設定呼出 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
