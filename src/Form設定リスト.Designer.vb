<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form設定リスト
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form設定リスト))
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem設定複写 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem設定削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem設定名変更 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem全設定置換 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button設定保守 = New System.Windows.Forms.Button()
        Me.Button連続処理 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.名前を付けて保存AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.終了XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CheckBox設定集合 = New System.Windows.Forms.CheckBox()
        Me.新規作成NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.開くOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.上書き保存SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.印刷PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.印刷プレビューVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.Snow
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.ForeColor = System.Drawing.Color.Black
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.IntegralHeight = False
        Me.ListBox1.ItemHeight = 30
        Me.ListBox1.Location = New System.Drawing.Point(0, 0)
        Me.ListBox1.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(224, 438)
        Me.ListBox1.Sorted = True
        Me.ListBox1.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem設定複写, Me.ToolStripMenuItem設定削除, Me.ToolStripMenuItem設定名変更, Me.ToolStripSeparator3, Me.ToolStripMenuItem全設定置換})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(252, 154)
        '
        'ToolStripMenuItem設定複写
        '
        Me.ToolStripMenuItem設定複写.Name = "ToolStripMenuItem設定複写"
        Me.ToolStripMenuItem設定複写.Size = New System.Drawing.Size(251, 36)
        Me.ToolStripMenuItem設定複写.Text = "設定複写(&C)"
        '
        'ToolStripMenuItem設定削除
        '
        Me.ToolStripMenuItem設定削除.Name = "ToolStripMenuItem設定削除"
        Me.ToolStripMenuItem設定削除.Size = New System.Drawing.Size(251, 36)
        Me.ToolStripMenuItem設定削除.Text = "設定削除(&D)"
        '
        'ToolStripMenuItem設定名変更
        '
        Me.ToolStripMenuItem設定名変更.Name = "ToolStripMenuItem設定名変更"
        Me.ToolStripMenuItem設定名変更.Size = New System.Drawing.Size(251, 36)
        Me.ToolStripMenuItem設定名変更.Text = "設定名変更(&R)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(248, 6)
        '
        'ToolStripMenuItem全設定置換
        '
        Me.ToolStripMenuItem全設定置換.Name = "ToolStripMenuItem全設定置換"
        Me.ToolStripMenuItem全設定置換.Size = New System.Drawing.Size(251, 36)
        Me.ToolStripMenuItem全設定置換.Text = "パス名一括置換(&A)"
        '
        'Button設定保守
        '
        Me.Button設定保守.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button設定保守.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button設定保守.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button設定保守.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FloralWhite
        Me.Button設定保守.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button設定保守.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button設定保守.ForeColor = System.Drawing.Color.Black
        Me.Button設定保守.Location = New System.Drawing.Point(129, 0)
        Me.Button設定保守.Margin = New System.Windows.Forms.Padding(5)
        Me.Button設定保守.Name = "Button設定保守"
        Me.Button設定保守.Size = New System.Drawing.Size(99, 48)
        Me.Button設定保守.TabIndex = 1
        Me.Button設定保守.Text = "設定"
        Me.Button設定保守.UseVisualStyleBackColor = False
        '
        'Button連続処理
        '
        Me.Button連続処理.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button連続処理.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button連続処理.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button連続処理.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button連続処理.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FloralWhite
        Me.Button連続処理.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button連続処理.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button連続処理.ForeColor = System.Drawing.Color.Black
        Me.Button連続処理.Location = New System.Drawing.Point(4, 490)
        Me.Button連続処理.Margin = New System.Windows.Forms.Padding(5)
        Me.Button連続処理.Name = "Button連続処理"
        Me.Button連続処理.Size = New System.Drawing.Size(224, 48)
        Me.Button連続処理.TabIndex = 0
        Me.Button連続処理.Text = "連続処理"
        Me.Button連続処理.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.ListBox1)
        Me.Panel1.Location = New System.Drawing.Point(4, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(224, 438)
        Me.Panel1.TabIndex = 3
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 6)
        '
        '名前を付けて保存AToolStripMenuItem
        '
        Me.名前を付けて保存AToolStripMenuItem.Name = "名前を付けて保存AToolStripMenuItem"
        Me.名前を付けて保存AToolStripMenuItem.Size = New System.Drawing.Size(32, 19)
        Me.名前を付けて保存AToolStripMenuItem.Text = "名前を付けて保存(&A)"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 6)
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(6, 6)
        '
        '終了XToolStripMenuItem
        '
        Me.終了XToolStripMenuItem.Name = "終了XToolStripMenuItem"
        Me.終了XToolStripMenuItem.Size = New System.Drawing.Size(32, 19)
        Me.終了XToolStripMenuItem.Text = "終了(&X)"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CheckBox設定集合)
        Me.Panel2.Controls.Add(Me.Button設定保守)
        Me.Panel2.Controls.Add(Me.Button連続処理)
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel2.Size = New System.Drawing.Size(232, 542)
        Me.Panel2.TabIndex = 4
        '
        'CheckBox設定集合
        '
        Me.CheckBox設定集合.AutoSize = True
        Me.CheckBox設定集合.BackColor = System.Drawing.Color.Lavender
        Me.CheckBox設定集合.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox設定集合.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox設定集合.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox設定集合.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox設定集合.ForeColor = System.Drawing.Color.Red
        Me.CheckBox設定集合.Location = New System.Drawing.Point(12, 7)
        Me.CheckBox設定集合.Name = "CheckBox設定集合"
        Me.CheckBox設定集合.Size = New System.Drawing.Size(86, 35)
        Me.CheckBox設定集合.TabIndex = 4
        Me.CheckBox設定集合.Text = "集合"
        Me.CheckBox設定集合.UseVisualStyleBackColor = False
        '
        '新規作成NToolStripMenuItem
        '
        Me.新規作成NToolStripMenuItem.Image = CType(resources.GetObject("新規作成NToolStripMenuItem.Image"), System.Drawing.Image)
        Me.新規作成NToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.新規作成NToolStripMenuItem.Name = "新規作成NToolStripMenuItem"
        Me.新規作成NToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.新規作成NToolStripMenuItem.Size = New System.Drawing.Size(32, 19)
        Me.新規作成NToolStripMenuItem.Text = "新規作成(&N)"
        '
        '開くOToolStripMenuItem
        '
        Me.開くOToolStripMenuItem.Image = CType(resources.GetObject("開くOToolStripMenuItem.Image"), System.Drawing.Image)
        Me.開くOToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.開くOToolStripMenuItem.Name = "開くOToolStripMenuItem"
        Me.開くOToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.開くOToolStripMenuItem.Size = New System.Drawing.Size(32, 19)
        Me.開くOToolStripMenuItem.Text = "開く(&O)"
        '
        '上書き保存SToolStripMenuItem
        '
        Me.上書き保存SToolStripMenuItem.Image = CType(resources.GetObject("上書き保存SToolStripMenuItem.Image"), System.Drawing.Image)
        Me.上書き保存SToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.上書き保存SToolStripMenuItem.Name = "上書き保存SToolStripMenuItem"
        Me.上書き保存SToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.上書き保存SToolStripMenuItem.Size = New System.Drawing.Size(32, 19)
        Me.上書き保存SToolStripMenuItem.Text = "上書き保存(&S)"
        '
        '印刷PToolStripMenuItem
        '
        Me.印刷PToolStripMenuItem.Image = CType(resources.GetObject("印刷PToolStripMenuItem.Image"), System.Drawing.Image)
        Me.印刷PToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.印刷PToolStripMenuItem.Name = "印刷PToolStripMenuItem"
        Me.印刷PToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.印刷PToolStripMenuItem.Size = New System.Drawing.Size(32, 19)
        Me.印刷PToolStripMenuItem.Text = "印刷(&P)"
        '
        '印刷プレビューVToolStripMenuItem
        '
        Me.印刷プレビューVToolStripMenuItem.Image = CType(resources.GetObject("印刷プレビューVToolStripMenuItem.Image"), System.Drawing.Image)
        Me.印刷プレビューVToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.印刷プレビューVToolStripMenuItem.Name = "印刷プレビューVToolStripMenuItem"
        Me.印刷プレビューVToolStripMenuItem.Size = New System.Drawing.Size(32, 19)
        Me.印刷プレビューVToolStripMenuItem.Text = "印刷プレビュー(&V)"
        '
        'Form設定リスト
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(232, 542)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form設定リスト"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "設定リスト"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Button設定保守 As Button
    Friend WithEvents Button連続処理 As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents 新規作成NToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 開くOToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents toolStripSeparator As ToolStripSeparator
    Friend WithEvents 上書き保存SToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 名前を付けて保存AToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents toolStripSeparator1 As ToolStripSeparator
    Friend WithEvents 印刷PToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 印刷プレビューVToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents toolStripSeparator2 As ToolStripSeparator
    Friend WithEvents 終了XToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem設定複写 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem設定削除 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem全設定置換 As ToolStripMenuItem
    Friend WithEvents Panel2 As Panel
    Friend WithEvents CheckBox設定集合 As CheckBox
    Friend WithEvents ToolStripMenuItem設定名変更 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
End Class
