<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_見本Files
    Inherits System.Windows.Forms.Form

    'Form は dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_見本Files))
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem_フォルダ変更 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UP_ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Down_ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.姉フォルダToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.妹フォルダToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.親フォルダAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_WindowsExplorer = New System.Windows.Forms.ToolStripMenuItem()
        Me.縦幅の最大化ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.画像保存ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.ContextMenuStrip = Me.ContextMenuStrip1
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Name = "ListBox1"
        '
        'ContextMenuStrip1
        '
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UP_ToolStripMenuItem1, Me.Down_ToolStripMenuItem1, Me.親フォルダAToolStripMenuItem, Me.姉フォルダToolStripMenuItem, Me.妹フォルダToolStripMenuItem, Me.ToolStripMenuItem_フォルダ変更, Me.ToolStripMenuItem_WindowsExplorer, Me.縦幅の最大化ToolStripMenuItem, Me.画像保存ToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        '
        'ToolStripMenuItem_フォルダ変更
        '
        Me.ToolStripMenuItem_フォルダ変更.Name = "ToolStripMenuItem_フォルダ変更"
        resources.ApplyResources(Me.ToolStripMenuItem_フォルダ変更, "ToolStripMenuItem_フォルダ変更")
        '
        'UP_ToolStripMenuItem1
        '
        Me.UP_ToolStripMenuItem1.Name = "UP_ToolStripMenuItem1"
        resources.ApplyResources(Me.UP_ToolStripMenuItem1, "UP_ToolStripMenuItem1")
        '
        'Down_ToolStripMenuItem1
        '
        Me.Down_ToolStripMenuItem1.Name = "Down_ToolStripMenuItem1"
        resources.ApplyResources(Me.Down_ToolStripMenuItem1, "Down_ToolStripMenuItem1")
        '
        '姉フォルダToolStripMenuItem
        '
        Me.姉フォルダToolStripMenuItem.Name = "姉フォルダToolStripMenuItem"
        resources.ApplyResources(Me.姉フォルダToolStripMenuItem, "姉フォルダToolStripMenuItem")
        '
        '妹フォルダToolStripMenuItem
        '
        Me.妹フォルダToolStripMenuItem.Name = "妹フォルダToolStripMenuItem"
        resources.ApplyResources(Me.妹フォルダToolStripMenuItem, "妹フォルダToolStripMenuItem")
        '
        '親フォルダAToolStripMenuItem
        '
        Me.親フォルダAToolStripMenuItem.Name = "親フォルダAToolStripMenuItem"
        resources.ApplyResources(Me.親フォルダAToolStripMenuItem, "親フォルダAToolStripMenuItem")
        '
        'ToolStripMenuItem_WindowsExplorer
        '
        Me.ToolStripMenuItem_WindowsExplorer.Name = "ToolStripMenuItem_WindowsExplorer"
        resources.ApplyResources(Me.ToolStripMenuItem_WindowsExplorer, "ToolStripMenuItem_WindowsExplorer")
        '
        '縦幅の最大化ToolStripMenuItem
        '
        Me.縦幅の最大化ToolStripMenuItem.Name = "縦幅の最大化ToolStripMenuItem"
        resources.ApplyResources(Me.縦幅の最大化ToolStripMenuItem, "縦幅の最大化ToolStripMenuItem")
        '
        '画像保存ToolStripMenuItem1
        '
        Me.画像保存ToolStripMenuItem1.Name = "画像保存ToolStripMenuItem1"
        resources.ApplyResources(Me.画像保存ToolStripMenuItem1, "画像保存ToolStripMenuItem1")
        '
        'Form_見本Files
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.ListBox1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_見本Files"
        Me.ShowIcon = False
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem_フォルダ変更 As ToolStripMenuItem
    Friend WithEvents 姉フォルダToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 妹フォルダToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Down_ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents UP_ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_WindowsExplorer As ToolStripMenuItem
    Friend WithEvents 親フォルダAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 縦幅の最大化ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 画像保存ToolStripMenuItem1 As ToolStripMenuItem
End Class
