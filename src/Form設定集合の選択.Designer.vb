<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form設定集合の選択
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ContextMenuStrip_Menu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem_削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_追加 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_名前の変更 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingFolderSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip_Menu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ListBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(232, 584)
        Me.Panel1.TabIndex = 0
        '
        'ListBox1
        '
        Me.ListBox1.ContextMenuStrip = Me.ContextMenuStrip_Menu
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.IntegralHeight = False
        Me.ListBox1.ItemHeight = 36
        Me.ListBox1.Location = New System.Drawing.Point(0, 0)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(232, 584)
        Me.ListBox1.TabIndex = 0
        '
        'ContextMenuStrip_Menu
        '
        Me.ContextMenuStrip_Menu.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ContextMenuStrip_Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_削除, Me.ToolStripMenuItem_追加, Me.ToolStripMenuItem_名前の変更, Me.SettingFolderSToolStripMenuItem})
        Me.ContextMenuStrip_Menu.Name = "ContextMenuStrip_Menu"
        Me.ContextMenuStrip_Menu.Size = New System.Drawing.Size(301, 200)
        Me.ContextMenuStrip_Menu.Text = "追加"
        '
        'ToolStripMenuItem_削除
        '
        Me.ToolStripMenuItem_削除.Name = "ToolStripMenuItem_削除"
        Me.ToolStripMenuItem_削除.Size = New System.Drawing.Size(300, 38)
        Me.ToolStripMenuItem_削除.Text = "削除 (&D)"
        '
        'ToolStripMenuItem_追加
        '
        Me.ToolStripMenuItem_追加.Name = "ToolStripMenuItem_追加"
        Me.ToolStripMenuItem_追加.Size = New System.Drawing.Size(300, 38)
        Me.ToolStripMenuItem_追加.Text = "追加 (&A)"
        '
        'ToolStripMenuItem_名前の変更
        '
        Me.ToolStripMenuItem_名前の変更.Name = "ToolStripMenuItem_名前の変更"
        Me.ToolStripMenuItem_名前の変更.Size = New System.Drawing.Size(300, 38)
        Me.ToolStripMenuItem_名前の変更.Text = "名前の変更 (&R)"
        '
        'SettingFolderSToolStripMenuItem
        '
        Me.SettingFolderSToolStripMenuItem.Name = "SettingFolderSToolStripMenuItem"
        Me.SettingFolderSToolStripMenuItem.Size = New System.Drawing.Size(300, 38)
        Me.SettingFolderSToolStripMenuItem.Text = "&Settings Folder"
        '
        'Form設定集合の選択
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(232, 584)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "Form設定集合の選択"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "設定集合"
        Me.Panel1.ResumeLayout(False)
        Me.ContextMenuStrip_Menu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents ContextMenuStrip_Menu As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem_削除 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_追加 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_名前の変更 As ToolStripMenuItem
    Friend WithEvents SettingFolderSToolStripMenuItem As ToolStripMenuItem
End Class
