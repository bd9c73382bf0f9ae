<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form連続処理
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form連続処理))
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem全選択 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem連続実行 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemショートカット作成 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem閉じる = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button連続実行 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBox全選択 = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Buttonショートカットの作成 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.BackColor = System.Drawing.Color.MintCream
        Me.CheckedListBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.CheckedListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.IntegralHeight = False
        Me.CheckedListBox1.Location = New System.Drawing.Point(0, 0)
        Me.CheckedListBox1.Margin = New System.Windows.Forms.Padding(6, 10, 6, 10)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(220, 572)
        Me.CheckedListBox1.Sorted = True
        Me.CheckedListBox1.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem全選択, Me.ToolStripMenuItem連続実行, Me.ToolStripMenuItemショートカット作成, Me.ToolStripMenuItem閉じる})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(258, 170)
        '
        'ToolStripMenuItem全選択
        '
        Me.ToolStripMenuItem全選択.Name = "ToolStripMenuItem全選択"
        Me.ToolStripMenuItem全選択.Size = New System.Drawing.Size(257, 36)
        Me.ToolStripMenuItem全選択.Text = "全選択(&A)"
        '
        'ToolStripMenuItem連続実行
        '
        Me.ToolStripMenuItem連続実行.Name = "ToolStripMenuItem連続実行"
        Me.ToolStripMenuItem連続実行.Size = New System.Drawing.Size(257, 36)
        Me.ToolStripMenuItem連続実行.Text = "連続実行(&G)"
        '
        'ToolStripMenuItemショートカット作成
        '
        Me.ToolStripMenuItemショートカット作成.Name = "ToolStripMenuItemショートカット作成"
        Me.ToolStripMenuItemショートカット作成.Size = New System.Drawing.Size(257, 36)
        Me.ToolStripMenuItemショートカット作成.Text = "ショートカット作成(&S)"
        '
        'ToolStripMenuItem閉じる
        '
        Me.ToolStripMenuItem閉じる.Name = "ToolStripMenuItem閉じる"
        Me.ToolStripMenuItem閉じる.Size = New System.Drawing.Size(257, 36)
        Me.ToolStripMenuItem閉じる.Text = "閉じる(&C)"
        '
        'Button連続実行
        '
        Me.Button連続実行.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button連続実行.BackColor = System.Drawing.Color.LightGray
        Me.Button連続実行.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button連続実行.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button連続実行.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button連続実行.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.Button連続実行.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button連続実行.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button連続実行.Location = New System.Drawing.Point(64, 636)
        Me.Button連続実行.Margin = New System.Windows.Forms.Padding(6, 10, 6, 10)
        Me.Button連続実行.Name = "Button連続実行"
        Me.Button連続実行.Size = New System.Drawing.Size(161, 52)
        Me.Button連続実行.TabIndex = 1
        Me.Button連続実行.Text = "連続実行"
        Me.Button連続実行.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.CheckedListBox1)
        Me.Panel1.Location = New System.Drawing.Point(8, 46)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(220, 572)
        Me.Panel1.TabIndex = 6
        '
        'CheckBox全選択
        '
        Me.CheckBox全選択.AutoSize = True
        Me.CheckBox全選択.BackColor = System.Drawing.Color.LavenderBlush
        Me.CheckBox全選択.ContextMenuStrip = Me.ContextMenuStrip1
        Me.CheckBox全選択.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox全選択.Location = New System.Drawing.Point(10, 0)
        Me.CheckBox全選択.Name = "CheckBox全選択"
        Me.CheckBox全選択.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.CheckBox全選択.Size = New System.Drawing.Size(156, 39)
        Me.CheckBox全選択.TabIndex = 0
        Me.CheckBox全選択.Text = "全選択(&A)"
        Me.CheckBox全選択.UseVisualStyleBackColor = False
        '
        'Buttonショートカットの作成
        '
        Me.Buttonショートカットの作成.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Buttonショートカットの作成.BackColor = System.Drawing.Color.LightGray
        Me.Buttonショートカットの作成.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Buttonショートカットの作成.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Buttonショートカットの作成.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.Buttonショートカットの作成.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Buttonショートカットの作成.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonショートカットの作成.Image = CType(resources.GetObject("Buttonショートカットの作成.Image"), System.Drawing.Image)
        Me.Buttonショートカットの作成.Location = New System.Drawing.Point(8, 636)
        Me.Buttonショートカットの作成.Margin = New System.Windows.Forms.Padding(6, 10, 6, 10)
        Me.Buttonショートカットの作成.Name = "Buttonショートカットの作成"
        Me.Buttonショートカットの作成.Size = New System.Drawing.Size(48, 52)
        Me.Buttonショートカットの作成.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.Buttonショートカットの作成, "ショートカットの作成")
        Me.Buttonショートカットの作成.UseVisualStyleBackColor = False
        '
        'Form連続処理
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.LavenderBlush
        Me.ClientSize = New System.Drawing.Size(238, 696)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.Buttonショートカットの作成)
        Me.Controls.Add(Me.Button連続実行)
        Me.Controls.Add(Me.CheckBox全選択)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Form連続処理"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "連続処理"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckedListBox1 As CheckedListBox
    Friend WithEvents Button連続実行 As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents CheckBox全選択 As CheckBox
    Friend WithEvents Buttonショートカットの作成 As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem全選択 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem連続実行 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemショートカット作成 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem閉じる As ToolStripMenuItem
End Class
