<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_設定呼出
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_設定呼出))
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem_ショートカット作成 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_設定削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_設定呼出し = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_閉じる = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button設定呼出 = New System.Windows.Forms.Button()
        Me.Button削除 = New System.Windows.Forms.Button()
        Me.Button_bat作成 = New System.Windows.Forms.Button()
        Me.Button_Help = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Name = "ListBox1"
        '
        'ContextMenuStrip1
        '
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_ショートカット作成, Me.ToolStripMenuItem_設定削除, Me.ToolStripMenuItem_設定呼出し, Me.ToolStripMenuItem_閉じる})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'ToolStripMenuItem_ショートカット作成
        '
        resources.ApplyResources(Me.ToolStripMenuItem_ショートカット作成, "ToolStripMenuItem_ショートカット作成")
        Me.ToolStripMenuItem_ショートカット作成.Name = "ToolStripMenuItem_ショートカット作成"
        '
        'ToolStripMenuItem_設定削除
        '
        resources.ApplyResources(Me.ToolStripMenuItem_設定削除, "ToolStripMenuItem_設定削除")
        Me.ToolStripMenuItem_設定削除.Name = "ToolStripMenuItem_設定削除"
        '
        'ToolStripMenuItem_設定呼出し
        '
        resources.ApplyResources(Me.ToolStripMenuItem_設定呼出し, "ToolStripMenuItem_設定呼出し")
        Me.ToolStripMenuItem_設定呼出し.Name = "ToolStripMenuItem_設定呼出し"
        '
        'ToolStripMenuItem_閉じる
        '
        resources.ApplyResources(Me.ToolStripMenuItem_閉じる, "ToolStripMenuItem_閉じる")
        Me.ToolStripMenuItem_閉じる.Name = "ToolStripMenuItem_閉じる"
        '
        'Button設定呼出
        '
        resources.ApplyResources(Me.Button設定呼出, "Button設定呼出")
        Me.Button設定呼出.Name = "Button設定呼出"
        Me.Button設定呼出.UseVisualStyleBackColor = True
        '
        'Button削除
        '
        resources.ApplyResources(Me.Button削除, "Button削除")
        Me.Button削除.Name = "Button削除"
        Me.Button削除.UseVisualStyleBackColor = True
        '
        'Button_bat作成
        '
        resources.ApplyResources(Me.Button_bat作成, "Button_bat作成")
        Me.Button_bat作成.Name = "Button_bat作成"
        Me.Button_bat作成.UseVisualStyleBackColor = True
        '
        'Button_Help
        '
        resources.ApplyResources(Me.Button_Help, "Button_Help")
        Me.Button_Help.FlatAppearance.BorderSize = 0
        Me.Button_Help.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.Button_Help.Image = My.Resources.Resources.Help_24x24
        Me.Button_Help.Name = "Button_Help"
        Me.Button_Help.UseVisualStyleBackColor = True
        '
        'Form_設定呼出
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.Button_Help)
        Me.Controls.Add(Me.Button_bat作成)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button削除)
        Me.Controls.Add(Me.Button設定呼出)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_設定呼出"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Button設定呼出 As Button
    Friend WithEvents Button削除 As Button
    Friend WithEvents Button_bat作成 As Button
    Friend WithEvents Button_Help As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem_ショートカット作成 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_設定削除 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_設定呼出し As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_閉じる As ToolStripMenuItem
End Class
