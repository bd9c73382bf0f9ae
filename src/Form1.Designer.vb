<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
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

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
		Me.Button先フォルダ = New System.Windows.Forms.Button()
		Me.Button元フォルダ = New System.Windows.Forms.Button()
		Me.Button複写実行 = New System.Windows.Forms.Button()
		Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
		Me.Button中断 = New System.Windows.Forms.Button()
		Me.TextBox_実行中file = New System.Windows.Forms.TextBox()
		Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.ToolStripMenuItem設定保守 = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem詳細設定 = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem連続処理 = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem複写実行 = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem終了時動作指定 = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem説明書 = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem終了 = New System.Windows.Forms.ToolStripMenuItem()
		Me.TextBox_Time = New System.Windows.Forms.TextBox()
		Me.TextBox_Log = New System.Windows.Forms.TextBox()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.元_親フォルダへButton = New System.Windows.Forms.Button()
		Me.先_親フォルダへButton = New System.Windows.Forms.Button()
		Me.CheckBox先 = New System.Windows.Forms.CheckBox()
		Me.CheckBox元 = New System.Windows.Forms.CheckBox()
		Me.ComboBox_先フォルダ = New System.Windows.Forms.ComboBox()
		Me.ComboBox_元フォルダ = New System.Windows.Forms.ComboBox()
		Me.TextBox_設定名 = New System.Windows.Forms.TextBox()
		Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
		Me.CheckBox設定リスト = New System.Windows.Forms.CheckBox()
		Me.Button複写先フォルダ入力支援 = New System.Windows.Forms.Button()
		Me.Timerフォルダ存在確認 = New System.Windows.Forms.Timer(Me.components)
		Me.Button先フォルダ作成 = New System.Windows.Forms.Button()
		Me.CheckBox_詳細設定 = New System.Windows.Forms.CheckBox()
		Me.PictureBox_Help = New System.Windows.Forms.PictureBox()
		Me.ContextMenuStrip1.SuspendLayout()
		CType(Me.PictureBox_Help, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Button先フォルダ
		'
		Me.Button先フォルダ.Cursor = System.Windows.Forms.Cursors.Hand
		Me.Button先フォルダ.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Button先フォルダ.FlatAppearance.BorderSize = 0
		Me.Button先フォルダ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Button先フォルダ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button先フォルダ.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Button先フォルダ.ForeColor = System.Drawing.Color.Blue
		Me.Button先フォルダ.Location = New System.Drawing.Point(5, 55)
		Me.Button先フォルダ.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
		Me.Button先フォルダ.Name = "Button先フォルダ"
		Me.Button先フォルダ.Size = New System.Drawing.Size(70, 22)
		Me.Button先フォルダ.TabIndex = 7
		Me.Button先フォルダ.Text = "先フォルダ:"
		Me.ToolTip1.SetToolTip(Me.Button先フォルダ, "複写先フォルダをエクスプローラで開きます")
		Me.Button先フォルダ.UseVisualStyleBackColor = True
		'
		'Button元フォルダ
		'
		Me.Button元フォルダ.Cursor = System.Windows.Forms.Cursors.Hand
		Me.Button元フォルダ.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Button元フォルダ.FlatAppearance.BorderSize = 0
		Me.Button元フォルダ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Button元フォルダ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button元フォルダ.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Button元フォルダ.ForeColor = System.Drawing.Color.Blue
		Me.Button元フォルダ.Location = New System.Drawing.Point(5, 28)
		Me.Button元フォルダ.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
		Me.Button元フォルダ.Name = "Button元フォルダ"
		Me.Button元フォルダ.Size = New System.Drawing.Size(70, 22)
		Me.Button元フォルダ.TabIndex = 3
		Me.Button元フォルダ.Text = "元フォルダ:"
		Me.ToolTip1.SetToolTip(Me.Button元フォルダ, "複写元フォルダをエクスプローラで開きます。")
		Me.Button元フォルダ.UseVisualStyleBackColor = True
		'
		'Button複写実行
		'
		Me.Button複写実行.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Button複写実行.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Button複写実行.FlatAppearance.BorderColor = System.Drawing.Color.Gray
		Me.Button複写実行.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
		Me.Button複写実行.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FloralWhite
		Me.Button複写実行.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button複写実行.Location = New System.Drawing.Point(362, 225)
		Me.Button複写実行.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
		Me.Button複写実行.Name = "Button複写実行"
		Me.Button複写実行.Size = New System.Drawing.Size(84, 26)
		Me.Button複写実行.TabIndex = 18
		Me.Button複写実行.Text = "複写実行"
		Me.Button複写実行.UseVisualStyleBackColor = False
		'
		'ProgressBar1
		'
		Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.ProgressBar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.ProgressBar1.Location = New System.Drawing.Point(0, 252)
		Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
		Me.ProgressBar1.Maximum = 100000
		Me.ProgressBar1.Name = "ProgressBar1"
		Me.ProgressBar1.Size = New System.Drawing.Size(487, 12)
		Me.ProgressBar1.TabIndex = 13
		Me.ProgressBar1.Visible = False
		'
		'Button中断
		'
		Me.Button中断.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Button中断.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Button中断.FlatAppearance.BorderColor = System.Drawing.Color.Red
		Me.Button中断.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Blue
		Me.Button中断.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FloralWhite
		Me.Button中断.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button中断.Font = New System.Drawing.Font("Meiryo UI", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Button中断.ForeColor = System.Drawing.Color.Red
		Me.Button中断.Location = New System.Drawing.Point(440, 224)
		Me.Button中断.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
		Me.Button中断.Name = "Button中断"
		Me.Button中断.Size = New System.Drawing.Size(42, 24)
		Me.Button中断.TabIndex = 19
		Me.Button中断.Text = "中断"
		Me.Button中断.UseVisualStyleBackColor = False
		Me.Button中断.Visible = False
		'
		'TextBox_実行中file
		'
		Me.TextBox_実行中file.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TextBox_実行中file.BackColor = System.Drawing.Color.LavenderBlush
		Me.TextBox_実行中file.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextBox_実行中file.ContextMenuStrip = Me.ContextMenuStrip1
		Me.TextBox_実行中file.Font = New System.Drawing.Font("Meiryo UI", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox_実行中file.ForeColor = System.Drawing.Color.Navy
		Me.TextBox_実行中file.Location = New System.Drawing.Point(36, 232)
		Me.TextBox_実行中file.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
		Me.TextBox_実行中file.Name = "TextBox_実行中file"
		Me.TextBox_実行中file.ReadOnly = True
		Me.TextBox_実行中file.Size = New System.Drawing.Size(340, 14)
		Me.TextBox_実行中file.TabIndex = 15
		Me.TextBox_実行中file.TabStop = False
		'
		'ContextMenuStrip1
		'
		Me.ContextMenuStrip1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
		Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem設定保守, Me.ToolStripMenuItem詳細設定, Me.ToolStripMenuItem連続処理, Me.ToolStripMenuItem複写実行, Me.ToolStripMenuItem終了時動作指定, Me.ToolStripMenuItem説明書, Me.ToolStripMenuItem終了})
		Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
		Me.ContextMenuStrip1.ShowImageMargin = False
		Me.ContextMenuStrip1.Size = New System.Drawing.Size(127, 158)
		'
		'ToolStripMenuItem設定保守
		'
		Me.ToolStripMenuItem設定保守.Name = "ToolStripMenuItem設定保守"
		Me.ToolStripMenuItem設定保守.Size = New System.Drawing.Size(126, 22)
		Me.ToolStripMenuItem設定保守.Text = "設定保守(&S)"
		'
		'ToolStripMenuItem詳細設定
		'
		Me.ToolStripMenuItem詳細設定.Name = "ToolStripMenuItem詳細設定"
		Me.ToolStripMenuItem詳細設定.Size = New System.Drawing.Size(126, 22)
		Me.ToolStripMenuItem詳細設定.Text = "詳細設定(&D)"
		'
		'ToolStripMenuItem連続処理
		'
		Me.ToolStripMenuItem連続処理.Name = "ToolStripMenuItem連続処理"
		Me.ToolStripMenuItem連続処理.Size = New System.Drawing.Size(126, 22)
		Me.ToolStripMenuItem連続処理.Text = "連続処理(&C)"
		'
		'ToolStripMenuItem複写実行
		'
		Me.ToolStripMenuItem複写実行.Name = "ToolStripMenuItem複写実行"
		Me.ToolStripMenuItem複写実行.Size = New System.Drawing.Size(126, 22)
		Me.ToolStripMenuItem複写実行.Text = "複写実行(&G)"
		'
		'ToolStripMenuItem終了時動作指定
		'
		Me.ToolStripMenuItem終了時動作指定.Name = "ToolStripMenuItem終了時動作指定"
		Me.ToolStripMenuItem終了時動作指定.Size = New System.Drawing.Size(126, 22)
		Me.ToolStripMenuItem終了時動作指定.Text = "終了時指定(&E)"
		'
		'ToolStripMenuItem説明書
		'
		Me.ToolStripMenuItem説明書.Name = "ToolStripMenuItem説明書"
		Me.ToolStripMenuItem説明書.Size = New System.Drawing.Size(126, 22)
		Me.ToolStripMenuItem説明書.Text = "説明書(&B)"
		'
		'ToolStripMenuItem終了
		'
		Me.ToolStripMenuItem終了.Name = "ToolStripMenuItem終了"
		Me.ToolStripMenuItem終了.Size = New System.Drawing.Size(126, 22)
		Me.ToolStripMenuItem終了.Text = "終了(&Q)"
		'
		'TextBox_Time
		'
		Me.TextBox_Time.BackColor = System.Drawing.Color.White
		Me.TextBox_Time.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextBox_Time.Font = New System.Drawing.Font("Meiryo UI", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox_Time.ForeColor = System.Drawing.Color.Fuchsia
		Me.TextBox_Time.Location = New System.Drawing.Point(192, 84)
		Me.TextBox_Time.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
		Me.TextBox_Time.Name = "TextBox_Time"
		Me.TextBox_Time.ReadOnly = True
		Me.TextBox_Time.Size = New System.Drawing.Size(100, 18)
		Me.TextBox_Time.TabIndex = 12
		'
		'TextBox_Log
		'
		Me.TextBox_Log.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TextBox_Log.BackColor = System.Drawing.Color.Snow
		Me.TextBox_Log.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TextBox_Log.ContextMenuStrip = Me.ContextMenuStrip1
		Me.TextBox_Log.Cursor = System.Windows.Forms.Cursors.Default
		Me.TextBox_Log.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TextBox_Log.ForeColor = System.Drawing.Color.SteelBlue
		Me.TextBox_Log.Location = New System.Drawing.Point(15, 82)
		Me.TextBox_Log.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
		Me.TextBox_Log.MaxLength = 0
		Me.TextBox_Log.Multiline = True
		Me.TextBox_Log.Name = "TextBox_Log"
		Me.TextBox_Log.ReadOnly = True
		Me.TextBox_Log.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.TextBox_Log.Size = New System.Drawing.Size(466, 140)
		Me.TextBox_Log.TabIndex = 11
		Me.TextBox_Log.TabStop = False
		'
		'元_親フォルダへButton
		'
		Me.元_親フォルダへButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.元_親フォルダへButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.元_親フォルダへButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.元_親フォルダへButton.FlatAppearance.BorderColor = System.Drawing.Color.Gray
		Me.元_親フォルダへButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
		Me.元_親フォルダへButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FloralWhite
		Me.元_親フォルダへButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.元_親フォルダへButton.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.元_親フォルダへButton.Location = New System.Drawing.Point(460, 30)
		Me.元_親フォルダへButton.Margin = New System.Windows.Forms.Padding(0)
		Me.元_親フォルダへButton.Name = "元_親フォルダへButton"
		Me.元_親フォルダへButton.Size = New System.Drawing.Size(20, 19)
		Me.元_親フォルダへButton.TabIndex = 6
		Me.元_親フォルダへButton.Text = "◀"
		Me.ToolTip1.SetToolTip(Me.元_親フォルダへButton, "親フォルダへ")
		Me.元_親フォルダへButton.UseVisualStyleBackColor = False
		'
		'先_親フォルダへButton
		'
		Me.先_親フォルダへButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.先_親フォルダへButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.先_親フォルダへButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.先_親フォルダへButton.FlatAppearance.BorderColor = System.Drawing.Color.Gray
		Me.先_親フォルダへButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
		Me.先_親フォルダへButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FloralWhite
		Me.先_親フォルダへButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.先_親フォルダへButton.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.先_親フォルダへButton.Location = New System.Drawing.Point(460, 58)
		Me.先_親フォルダへButton.Margin = New System.Windows.Forms.Padding(0)
		Me.先_親フォルダへButton.Name = "先_親フォルダへButton"
		Me.先_親フォルダへButton.Size = New System.Drawing.Size(20, 19)
		Me.先_親フォルダへButton.TabIndex = 10
		Me.先_親フォルダへButton.Text = "◀"
		Me.ToolTip1.SetToolTip(Me.先_親フォルダへButton, "親フォルダへ")
		Me.先_親フォルダへButton.UseVisualStyleBackColor = False
		'
		'CheckBox先
		'
		Me.CheckBox先.AutoSize = True
		Me.CheckBox先.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.CheckBox先.Location = New System.Drawing.Point(70, 58)
		Me.CheckBox先.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
		Me.CheckBox先.Name = "CheckBox先"
		Me.CheckBox先.Size = New System.Drawing.Size(36, 20)
		Me.CheckBox先.TabIndex = 8
		Me.CheckBox先.Text = " "
		Me.ToolTip1.SetToolTip(Me.CheckBox先, "ドライブ表現の変更")
		Me.CheckBox先.UseVisualStyleBackColor = True
		'
		'CheckBox元
		'
		Me.CheckBox元.AutoSize = True
		Me.CheckBox元.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.CheckBox元.Location = New System.Drawing.Point(70, 32)
		Me.CheckBox元.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
		Me.CheckBox元.Name = "CheckBox元"
		Me.CheckBox元.Size = New System.Drawing.Size(36, 20)
		Me.CheckBox元.TabIndex = 4
		Me.CheckBox元.Text = " "
		Me.ToolTip1.SetToolTip(Me.CheckBox元, "ドライブ表現の変更")
		Me.CheckBox元.UseVisualStyleBackColor = True
		'
		'ComboBox_先フォルダ
		'
		Me.ComboBox_先フォルダ.AllowDrop = True
		Me.ComboBox_先フォルダ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ComboBox_先フォルダ.FormattingEnabled = True
		Me.ComboBox_先フォルダ.Location = New System.Drawing.Point(90, 58)
		Me.ComboBox_先フォルダ.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
		Me.ComboBox_先フォルダ.MaxDropDownItems = 30
		Me.ComboBox_先フォルダ.Name = "ComboBox_先フォルダ"
		Me.ComboBox_先フォルダ.Size = New System.Drawing.Size(372, 23)
		Me.ComboBox_先フォルダ.TabIndex = 9
		'
		'ComboBox_元フォルダ
		'
		Me.ComboBox_元フォルダ.AllowDrop = True
		Me.ComboBox_元フォルダ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ComboBox_元フォルダ.FormattingEnabled = True
		Me.ComboBox_元フォルダ.Location = New System.Drawing.Point(90, 30)
		Me.ComboBox_元フォルダ.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
		Me.ComboBox_元フォルダ.MaxDropDownItems = 30
		Me.ComboBox_元フォルダ.Name = "ComboBox_元フォルダ"
		Me.ComboBox_元フォルダ.Size = New System.Drawing.Size(372, 23)
		Me.ComboBox_元フォルダ.TabIndex = 5
		'
		'TextBox_設定名
		'
		Me.TextBox_設定名.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TextBox_設定名.BackColor = System.Drawing.Color.LavenderBlush
		Me.TextBox_設定名.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextBox_設定名.ForeColor = System.Drawing.Color.LightCoral
		Me.TextBox_設定名.Location = New System.Drawing.Point(92, 8)
		Me.TextBox_設定名.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
		Me.TextBox_設定名.Name = "TextBox_設定名"
		Me.TextBox_設定名.ReadOnly = True
		Me.TextBox_設定名.Size = New System.Drawing.Size(312, 16)
		Me.TextBox_設定名.TabIndex = 1
		Me.TextBox_設定名.TabStop = False
		Me.TextBox_設定名.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'BackgroundWorker1
		'
		'
		'CheckBox設定リスト
		'
		Me.CheckBox設定リスト.AutoSize = True
		Me.CheckBox設定リスト.BackColor = System.Drawing.Color.Lavender
		Me.CheckBox設定リスト.FlatAppearance.BorderColor = System.Drawing.Color.Silver
		Me.CheckBox設定リスト.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.CheckBox設定リスト.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.CheckBox設定リスト.Font = New System.Drawing.Font("Meiryo UI", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.CheckBox設定リスト.ForeColor = System.Drawing.Color.Red
		Me.CheckBox設定リスト.Location = New System.Drawing.Point(8, 4)
		Me.CheckBox設定リスト.Margin = New System.Windows.Forms.Padding(15, 2, 2, 2)
		Me.CheckBox設定リスト.Name = "CheckBox設定リスト"
		Me.CheckBox設定リスト.Size = New System.Drawing.Size(90, 23)
		Me.CheckBox設定リスト.TabIndex = 0
		Me.CheckBox設定リスト.Text = "設定リスト"
		Me.CheckBox設定リスト.UseVisualStyleBackColor = False
		'
		'Button複写先フォルダ入力支援
		'
		Me.Button複写先フォルダ入力支援.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Button複写先フォルダ入力支援.FlatAppearance.BorderColor = System.Drawing.Color.Gray
		Me.Button複写先フォルダ入力支援.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
		Me.Button複写先フォルダ入力支援.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FloralWhite
		Me.Button複写先フォルダ入力支援.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button複写先フォルダ入力支援.Location = New System.Drawing.Point(208, 78)
		Me.Button複写先フォルダ入力支援.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
		Me.Button複写先フォルダ入力支援.Name = "Button複写先フォルダ入力支援"
		Me.Button複写先フォルダ入力支援.Size = New System.Drawing.Size(144, 24)
		Me.Button複写先フォルダ入力支援.TabIndex = 21
		Me.Button複写先フォルダ入力支援.Text = "複写先フォルダ入力支援"
		Me.Button複写先フォルダ入力支援.UseVisualStyleBackColor = False
		Me.Button複写先フォルダ入力支援.Visible = False
		'
		'Timerフォルダ存在確認
		'
		Me.Timerフォルダ存在確認.Interval = 500
		'
		'Button先フォルダ作成
		'
		Me.Button先フォルダ作成.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Button先フォルダ作成.FlatAppearance.BorderColor = System.Drawing.Color.Gray
		Me.Button先フォルダ作成.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
		Me.Button先フォルダ作成.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FloralWhite
		Me.Button先フォルダ作成.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button先フォルダ作成.Location = New System.Drawing.Point(88, 78)
		Me.Button先フォルダ作成.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
		Me.Button先フォルダ作成.Name = "Button先フォルダ作成"
		Me.Button先フォルダ作成.Size = New System.Drawing.Size(120, 24)
		Me.Button先フォルダ作成.TabIndex = 22
		Me.Button先フォルダ作成.Text = "複写先フォルダ作成"
		Me.Button先フォルダ作成.UseVisualStyleBackColor = False
		Me.Button先フォルダ作成.Visible = False
		'
		'CheckBox_詳細設定
		'
		Me.CheckBox_詳細設定.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.CheckBox_詳細設定.AutoSize = True
		Me.CheckBox_詳細設定.BackColor = System.Drawing.Color.Lavender
		Me.CheckBox_詳細設定.Checked = My.MySettings.Default.詳細設定表示
		Me.CheckBox_詳細設定.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "詳細設定表示", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
		Me.CheckBox_詳細設定.FlatAppearance.BorderColor = System.Drawing.Color.Lime
		Me.CheckBox_詳細設定.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.CheckBox_詳細設定.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.CheckBox_詳細設定.Font = New System.Drawing.Font("Meiryo UI", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.CheckBox_詳細設定.ForeColor = System.Drawing.Color.Red
		Me.CheckBox_詳細設定.Location = New System.Drawing.Point(392, 4)
		Me.CheckBox_詳細設定.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
		Me.CheckBox_詳細設定.Name = "CheckBox_詳細設定"
		Me.CheckBox_詳細設定.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.CheckBox_詳細設定.Size = New System.Drawing.Size(89, 23)
		Me.CheckBox_詳細設定.TabIndex = 2
		Me.CheckBox_詳細設定.Text = "詳細設定"
		Me.CheckBox_詳細設定.UseVisualStyleBackColor = False
		'
		'PictureBox_Help
		'
		Me.PictureBox_Help.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.PictureBox_Help.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
		Me.PictureBox_Help.Cursor = System.Windows.Forms.Cursors.Help
		Me.PictureBox_Help.ErrorImage = Nothing
		Me.PictureBox_Help.Image = My.Resources.Resources.help
		Me.PictureBox_Help.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.PictureBox_Help.InitialImage = Nothing
		Me.PictureBox_Help.Location = New System.Drawing.Point(8, 228)
		Me.PictureBox_Help.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
		Me.PictureBox_Help.Name = "PictureBox_Help"
		Me.PictureBox_Help.Size = New System.Drawing.Size(24, 24)
		Me.PictureBox_Help.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
		Me.PictureBox_Help.TabIndex = 63
		Me.PictureBox_Help.TabStop = False
		'
		'Form1
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.BackColor = System.Drawing.Color.LavenderBlush
		Me.ClientSize = New System.Drawing.Size(487, 264)
		Me.ContextMenuStrip = Me.ContextMenuStrip1
		Me.Controls.Add(Me.PictureBox_Help)
		Me.Controls.Add(Me.Button先フォルダ作成)
		Me.Controls.Add(Me.Button複写先フォルダ入力支援)
		Me.Controls.Add(Me.Button複写実行)
		Me.Controls.Add(Me.CheckBox_詳細設定)
		Me.Controls.Add(Me.CheckBox設定リスト)
		Me.Controls.Add(Me.TextBox_設定名)
		Me.Controls.Add(Me.ComboBox_元フォルダ)
		Me.Controls.Add(Me.ComboBox_先フォルダ)
		Me.Controls.Add(Me.CheckBox先)
		Me.Controls.Add(Me.CheckBox元)
		Me.Controls.Add(Me.TextBox_Time)
		Me.Controls.Add(Me.元_親フォルダへButton)
		Me.Controls.Add(Me.先_親フォルダへButton)
		Me.Controls.Add(Me.TextBox_Log)
		Me.Controls.Add(Me.TextBox_実行中file)
		Me.Controls.Add(Me.Button中断)
		Me.Controls.Add(Me.ProgressBar1)
		Me.Controls.Add(Me.Button先フォルダ)
		Me.Controls.Add(Me.Button元フォルダ)
		Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.ForeColor = System.Drawing.Color.Black
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
		Me.MinimumSize = New System.Drawing.Size(414, 165)
		Me.Name = "Form1"
		Me.Text = "FitCopy"
		Me.ContextMenuStrip1.ResumeLayout(False)
		CType(Me.PictureBox_Help, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

	Friend WithEvents Button先フォルダ As Button
	Friend WithEvents Button元フォルダ As Button
	Friend WithEvents Button複写実行 As Button
	Friend WithEvents ProgressBar1 As ProgressBar
	Friend WithEvents Button中断 As Button
	Friend WithEvents TextBox_実行中file As TextBox
	Friend WithEvents TextBox_Time As TextBox
	Friend WithEvents TextBox_Log As TextBox
	Friend WithEvents ToolTip1 As ToolTip
	Friend WithEvents 元_親フォルダへButton As Button
	Friend WithEvents 先_親フォルダへButton As Button
	Friend WithEvents ComboBox_元フォルダ As ComboBox
	Friend WithEvents ComboBox_先フォルダ As ComboBox
	Friend WithEvents CheckBox設定リスト As CheckBox
	Friend WithEvents CheckBox_詳細設定 As CheckBox
	Friend WithEvents TextBox_設定名 As TextBox
	Friend WithEvents CheckBox先 As CheckBox
	Friend WithEvents CheckBox元 As CheckBox
	Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
	Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
	Friend WithEvents ToolStripMenuItem詳細設定 As ToolStripMenuItem
	Friend WithEvents ToolStripMenuItem複写実行 As ToolStripMenuItem
	Friend WithEvents ToolStripMenuItem終了時動作指定 As ToolStripMenuItem
	Friend WithEvents ToolStripMenuItem設定保守 As ToolStripMenuItem
	Friend WithEvents ToolStripMenuItem連続処理 As ToolStripMenuItem
	Friend WithEvents ToolStripMenuItem説明書 As ToolStripMenuItem
	Friend WithEvents Button複写先フォルダ入力支援 As Button
	Friend WithEvents Timerフォルダ存在確認 As Timer
	Friend WithEvents ToolStripMenuItem終了 As ToolStripMenuItem
	Friend WithEvents Button先フォルダ作成 As Button
	Friend WithEvents PictureBox_Help As PictureBox
End Class
