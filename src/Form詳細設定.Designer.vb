<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form詳細設定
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
        Me.Label適用 = New System.Windows.Forms.Label()
        Me.CheckBox削除種別 = New System.Windows.Forms.CheckBox()
        Me.CheckBox除外 = New System.Windows.Forms.CheckBox()
        Me.CheckBox選抜 = New System.Windows.Forms.CheckBox()
        Me.Button除外指定 = New System.Windows.Forms.Button()
        Me.ComboBox適用サイズ = New System.Windows.Forms.ComboBox()
        Me.CheckBox_削除指示 = New System.Windows.Forms.CheckBox()
        Me.ComboBox対象指定 = New System.Windows.Forms.ComboBox()
        Me.Button複写対象の選択 = New System.Windows.Forms.Button()
        Me.CheckBox適用COPY = New System.Windows.Forms.CheckBox()
        Me.CheckBox短絡COPY = New System.Windows.Forms.CheckBox()
        Me.ComboBox短切サイズ = New System.Windows.Forms.ComboBox()
        Me.Label短切byte = New System.Windows.Forms.Label()
        Me.Button設定保存 = New System.Windows.Forms.Button()
        Me.Buttonショートカット作成 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button終了時指定 = New System.Windows.Forms.Button()
        Me.CheckBox進行状況ダイアログを表示しない = New System.Windows.Forms.CheckBox()
        Me.CheckBox空虚COPYする = New System.Windows.Forms.CheckBox()
        Me.CheckBoxフォルダのみ = New System.Windows.Forms.CheckBox()
        Me.PictureBox_Help = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox_Help, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label適用
        '
        Me.Label適用.AutoSize = True
        Me.Label適用.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label適用.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label適用.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label適用.Location = New System.Drawing.Point(344, 220)
        Me.Label適用.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label適用.Name = "Label適用"
        Me.Label適用.Size = New System.Drawing.Size(277, 30)
        Me.Label適用.TabIndex = 9
        Me.Label適用.Text = "Byte 以上のファイルが対象" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'CheckBox削除種別
        '
        Me.CheckBox削除種別.AutoSize = True
        Me.CheckBox削除種別.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox削除種別.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.CheckBox削除種別.Location = New System.Drawing.Point(64, 168)
        Me.CheckBox削除種別.Margin = New System.Windows.Forms.Padding(5)
        Me.CheckBox削除種別.Name = "CheckBox削除種別"
        Me.CheckBox削除種別.Size = New System.Drawing.Size(371, 35)
        Me.CheckBox削除種別.TabIndex = 6
        Me.CheckBox削除種別.Text = "削除したファイルをごみ箱に残さない"
        Me.CheckBox削除種別.UseVisualStyleBackColor = True
        Me.CheckBox削除種別.Visible = False
        '
        'CheckBox除外
        '
        Me.CheckBox除外.AutoSize = True
        Me.CheckBox除外.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox除外.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.CheckBox除外.Location = New System.Drawing.Point(24, 68)
        Me.CheckBox除外.Margin = New System.Windows.Forms.Padding(5)
        Me.CheckBox除外.Name = "CheckBox除外"
        Me.CheckBox除外.Size = New System.Drawing.Size(211, 35)
        Me.CheckBox除外.TabIndex = 3
        Me.CheckBox除外.Text = "フォルダを除外する"
        Me.CheckBox除外.UseVisualStyleBackColor = True
        '
        'CheckBox選抜
        '
        Me.CheckBox選抜.AutoSize = True
        Me.CheckBox選抜.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox選抜.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.CheckBox選抜.Location = New System.Drawing.Point(24, 16)
        Me.CheckBox選抜.Margin = New System.Windows.Forms.Padding(5)
        Me.CheckBox選抜.Name = "CheckBox選抜"
        Me.CheckBox選抜.Size = New System.Drawing.Size(124, 35)
        Me.CheckBox選抜.TabIndex = 0
        Me.CheckBox選抜.Text = "選抜する"
        Me.CheckBox選抜.UseVisualStyleBackColor = True
        '
        'Button除外指定
        '
        Me.Button除外指定.BackColor = System.Drawing.Color.Gainsboro
        Me.Button除外指定.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button除外指定.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Magenta
        Me.Button除外指定.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SeaShell
        Me.Button除外指定.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button除外指定.Font = New System.Drawing.Font("Meiryo UI", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button除外指定.Location = New System.Drawing.Point(240, 60)
        Me.Button除外指定.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.Button除外指定.Name = "Button除外指定"
        Me.Button除外指定.Size = New System.Drawing.Size(192, 48)
        Me.Button除外指定.TabIndex = 4
        Me.Button除外指定.Text = "除外フォルダ指定"
        Me.Button除外指定.UseVisualStyleBackColor = False
        Me.Button除外指定.Visible = False
        '
        'ComboBox適用サイズ
        '
        Me.ComboBox適用サイズ.DropDownHeight = 200
        Me.ComboBox適用サイズ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox適用サイズ.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox適用サイズ.FormattingEnabled = True
        Me.ComboBox適用サイズ.IntegralHeight = False
        Me.ComboBox適用サイズ.Items.AddRange(New Object() {"1", "100", "1K", "10K", "100K", "1M", "10M", "100M", "1G"})
        Me.ComboBox適用サイズ.Location = New System.Drawing.Point(224, 216)
        Me.ComboBox適用サイズ.Margin = New System.Windows.Forms.Padding(5, 8, 5, 8)
        Me.ComboBox適用サイズ.Name = "ComboBox適用サイズ"
        Me.ComboBox適用サイズ.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox適用サイズ.Size = New System.Drawing.Size(114, 38)
        Me.ComboBox適用サイズ.TabIndex = 8
        Me.ComboBox適用サイズ.Text = "10M"
        '
        'CheckBox_削除指示
        '
        Me.CheckBox_削除指示.AutoSize = True
        Me.CheckBox_削除指示.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox_削除指示.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.CheckBox_削除指示.ForeColor = System.Drawing.Color.Black
        Me.CheckBox_削除指示.Location = New System.Drawing.Point(24, 124)
        Me.CheckBox_削除指示.Margin = New System.Windows.Forms.Padding(5, 8, 5, 8)
        Me.CheckBox_削除指示.Name = "CheckBox_削除指示"
        Me.CheckBox_削除指示.Size = New System.Drawing.Size(590, 35)
        Me.CheckBox_削除指示.TabIndex = 5
        Me.CheckBox_削除指示.Text = "元フォルダにはない 先フォルダの余分なファイルを削除します"
        Me.CheckBox_削除指示.UseVisualStyleBackColor = True
        '
        'ComboBox対象指定
        '
        Me.ComboBox対象指定.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox対象指定.FormattingEnabled = True
        Me.ComboBox対象指定.Items.AddRange(New Object() {"*★", "*★★"})
        Me.ComboBox対象指定.Location = New System.Drawing.Point(152, 16)
        Me.ComboBox対象指定.Name = "ComboBox対象指定"
        Me.ComboBox対象指定.Size = New System.Drawing.Size(411, 38)
        Me.ComboBox対象指定.TabIndex = 1
        '
        'Button複写対象の選択
        '
        Me.Button複写対象の選択.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button複写対象の選択.BackColor = System.Drawing.Color.Gainsboro
        Me.Button複写対象の選択.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button複写対象の選択.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Magenta
        Me.Button複写対象の選択.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SeaShell
        Me.Button複写対象の選択.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button複写対象の選択.Location = New System.Drawing.Point(571, 12)
        Me.Button複写対象の選択.Name = "Button複写対象の選択"
        Me.Button複写対象の選択.Size = New System.Drawing.Size(48, 48)
        Me.Button複写対象の選択.TabIndex = 2
        Me.Button複写対象の選択.Text = "選"
        Me.Button複写対象の選択.UseVisualStyleBackColor = False
        '
        'CheckBox適用COPY
        '
        Me.CheckBox適用COPY.AutoSize = True
        Me.CheckBox適用COPY.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox適用COPY.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.CheckBox適用COPY.Location = New System.Drawing.Point(24, 216)
        Me.CheckBox適用COPY.Margin = New System.Windows.Forms.Padding(5)
        Me.CheckBox適用COPY.Name = "CheckBox適用COPY"
        Me.CheckBox適用COPY.Size = New System.Drawing.Size(187, 35)
        Me.CheckBox適用COPY.TabIndex = 7
        Me.CheckBox適用COPY.Text = "適用COPYする"
        Me.CheckBox適用COPY.UseVisualStyleBackColor = True
        '
        'CheckBox短絡COPY
        '
        Me.CheckBox短絡COPY.AutoSize = True
        Me.CheckBox短絡COPY.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox短絡COPY.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.CheckBox短絡COPY.ForeColor = System.Drawing.Color.Silver
        Me.CheckBox短絡COPY.Location = New System.Drawing.Point(24, 268)
        Me.CheckBox短絡COPY.Margin = New System.Windows.Forms.Padding(5)
        Me.CheckBox短絡COPY.Name = "CheckBox短絡COPY"
        Me.CheckBox短絡COPY.Size = New System.Drawing.Size(187, 35)
        Me.CheckBox短絡COPY.TabIndex = 10
        Me.CheckBox短絡COPY.Text = "短絡COPYする"
        Me.CheckBox短絡COPY.UseVisualStyleBackColor = True
        '
        'ComboBox短切サイズ
        '
        Me.ComboBox短切サイズ.DropDownHeight = 200
        Me.ComboBox短切サイズ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox短切サイズ.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox短切サイズ.FormattingEnabled = True
        Me.ComboBox短切サイズ.IntegralHeight = False
        Me.ComboBox短切サイズ.Items.AddRange(New Object() {"1", "1K", "10K", "100K", "1M", "10M", "100M"})
        Me.ComboBox短切サイズ.Location = New System.Drawing.Point(224, 268)
        Me.ComboBox短切サイズ.Margin = New System.Windows.Forms.Padding(5, 8, 5, 8)
        Me.ComboBox短切サイズ.Name = "ComboBox短切サイズ"
        Me.ComboBox短切サイズ.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox短切サイズ.Size = New System.Drawing.Size(114, 38)
        Me.ComboBox短切サイズ.TabIndex = 11
        Me.ComboBox短切サイズ.Text = "500K"
        Me.ComboBox短切サイズ.Visible = False
        '
        'Label短切byte
        '
        Me.Label短切byte.AutoSize = True
        Me.Label短切byte.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label短切byte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label短切byte.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label短切byte.ForeColor = System.Drawing.Color.Black
        Me.Label短切byte.Location = New System.Drawing.Point(344, 272)
        Me.Label短切byte.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label短切byte.Name = "Label短切byte"
        Me.Label短切byte.Size = New System.Drawing.Size(277, 30)
        Me.Label短切byte.TabIndex = 12
        Me.Label短切byte.Text = "Byte 以上のファイルが対象"
        Me.Label短切byte.Visible = False
        '
        'Button設定保存
        '
        Me.Button設定保存.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button設定保存.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button設定保存.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.Button設定保存.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FloralWhite
        Me.Button設定保存.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button設定保存.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button設定保存.ForeColor = System.Drawing.Color.Gray
        Me.Button設定保存.Location = New System.Drawing.Point(120, 376)
        Me.Button設定保存.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.Button設定保存.Name = "Button設定保存"
        Me.Button設定保存.Size = New System.Drawing.Size(168, 48)
        Me.Button設定保存.TabIndex = 14
        Me.Button設定保存.Text = "設定保存"
        Me.Button設定保存.UseVisualStyleBackColor = False
        '
        'Buttonショートカット作成
        '
        Me.Buttonショートカット作成.BackColor = System.Drawing.Color.Gainsboro
        Me.Buttonショートカット作成.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Buttonショートカット作成.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Magenta
        Me.Buttonショートカット作成.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SeaShell
        Me.Buttonショートカット作成.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonショートカット作成.Font = New System.Drawing.Font("Meiryo UI", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonショートカット作成.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonショートカット作成.Location = New System.Drawing.Point(424, 376)
        Me.Buttonショートカット作成.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.Buttonショートカット作成.Name = "Buttonショートカット作成"
        Me.Buttonショートカット作成.Size = New System.Drawing.Size(192, 48)
        Me.Buttonショートカット作成.TabIndex = 15
        Me.Buttonショートカット作成.Text = "ショートカット作成"
        Me.Buttonショートカット作成.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel1.Controls.Add(Me.Button終了時指定)
        Me.Panel1.Controls.Add(Me.CheckBox進行状況ダイアログを表示しない)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 436)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(631, 65)
        Me.Panel1.TabIndex = 18
        '
        'Button終了時指定
        '
        Me.Button終了時指定.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button終了時指定.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button終了時指定.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button終了時指定.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.Button終了時指定.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FloralWhite
        Me.Button終了時指定.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button終了時指定.ForeColor = System.Drawing.Color.Black
        Me.Button終了時指定.Location = New System.Drawing.Point(432, 8)
        Me.Button終了時指定.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Button終了時指定.Name = "Button終了時指定"
        Me.Button終了時指定.Size = New System.Drawing.Size(184, 48)
        Me.Button終了時指定.TabIndex = 21
        Me.Button終了時指定.Text = "終了時指定"
        Me.Button終了時指定.UseVisualStyleBackColor = False
        '
        'CheckBox進行状況ダイアログを表示しない
        '
        Me.CheckBox進行状況ダイアログを表示しない.AutoSize = True
        Me.CheckBox進行状況ダイアログを表示しない.Checked = Global.FitCopy.My.MySettings.Default.進行状況ダイアログを表示しない
        Me.CheckBox進行状況ダイアログを表示しない.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.FitCopy.My.MySettings.Default, "進行状況ダイアログを表示しない", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox進行状況ダイアログを表示しない.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox進行状況ダイアログを表示しない.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.CheckBox進行状況ダイアログを表示しない.ForeColor = System.Drawing.Color.Teal
        Me.CheckBox進行状況ダイアログを表示しない.Location = New System.Drawing.Point(24, 20)
        Me.CheckBox進行状況ダイアログを表示しない.Margin = New System.Windows.Forms.Padding(5)
        Me.CheckBox進行状況ダイアログを表示しない.Name = "CheckBox進行状況ダイアログを表示しない"
        Me.CheckBox進行状況ダイアログを表示しない.Size = New System.Drawing.Size(345, 35)
        Me.CheckBox進行状況ダイアログを表示しない.TabIndex = 13
        Me.CheckBox進行状況ダイアログを表示しない.Text = "進行状況ダイアログを表示しない"
        Me.CheckBox進行状況ダイアログを表示しない.UseVisualStyleBackColor = True
        '
        'CheckBox空虚COPYする
        '
        Me.CheckBox空虚COPYする.AutoSize = True
        Me.CheckBox空虚COPYする.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox空虚COPYする.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.CheckBox空虚COPYする.ForeColor = System.Drawing.Color.Silver
        Me.CheckBox空虚COPYする.Location = New System.Drawing.Point(24, 320)
        Me.CheckBox空虚COPYする.Margin = New System.Windows.Forms.Padding(5)
        Me.CheckBox空虚COPYする.Name = "CheckBox空虚COPYする"
        Me.CheckBox空虚COPYする.Size = New System.Drawing.Size(187, 35)
        Me.CheckBox空虚COPYする.TabIndex = 19
        Me.CheckBox空虚COPYする.Text = "空虚COPYする"
        Me.CheckBox空虚COPYする.UseVisualStyleBackColor = True
        '
        'CheckBoxフォルダのみ
        '
        Me.CheckBoxフォルダのみ.AutoSize = True
        Me.CheckBoxフォルダのみ.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxフォルダのみ.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.CheckBoxフォルダのみ.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxフォルダのみ.Location = New System.Drawing.Point(256, 320)
        Me.CheckBoxフォルダのみ.Margin = New System.Windows.Forms.Padding(5)
        Me.CheckBoxフォルダのみ.Name = "CheckBoxフォルダのみ"
        Me.CheckBoxフォルダのみ.Size = New System.Drawing.Size(196, 35)
        Me.CheckBoxフォルダのみ.TabIndex = 20
        Me.CheckBoxフォルダのみ.Text = "フォルダのみ作成"
        Me.CheckBoxフォルダのみ.UseVisualStyleBackColor = True
        Me.CheckBoxフォルダのみ.Visible = False
        '
        'PictureBox_Help
        '
        Me.PictureBox_Help.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox_Help.Cursor = System.Windows.Forms.Cursors.Help
        Me.PictureBox_Help.ErrorImage = Nothing
        Me.PictureBox_Help.Image = Global.FitCopy.My.Resources.Resources.help
        Me.PictureBox_Help.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox_Help.InitialImage = Nothing
        Me.PictureBox_Help.Location = New System.Drawing.Point(16, 380)
        Me.PictureBox_Help.Name = "PictureBox_Help"
        Me.PictureBox_Help.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox_Help.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Help.TabIndex = 62
        Me.PictureBox_Help.TabStop = False
        '
        'Form詳細設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.LavenderBlush
        Me.ClientSize = New System.Drawing.Size(631, 501)
        Me.Controls.Add(Me.PictureBox_Help)
        Me.Controls.Add(Me.CheckBoxフォルダのみ)
        Me.Controls.Add(Me.CheckBox空虚COPYする)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button設定保存)
        Me.Controls.Add(Me.Label短切byte)
        Me.Controls.Add(Me.ComboBox短切サイズ)
        Me.Controls.Add(Me.CheckBox短絡COPY)
        Me.Controls.Add(Me.Buttonショートカット作成)
        Me.Controls.Add(Me.CheckBox適用COPY)
        Me.Controls.Add(Me.Button複写対象の選択)
        Me.Controls.Add(Me.ComboBox対象指定)
        Me.Controls.Add(Me.CheckBox_削除指示)
        Me.Controls.Add(Me.Button除外指定)
        Me.Controls.Add(Me.CheckBox選抜)
        Me.Controls.Add(Me.CheckBox除外)
        Me.Controls.Add(Me.CheckBox削除種別)
        Me.Controls.Add(Me.Label適用)
        Me.Controls.Add(Me.ComboBox適用サイズ)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5, 8, 5, 8)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form詳細設定"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "詳細設定"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox_Help, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label適用 As Label
    Friend WithEvents ComboBox適用サイズ As ComboBox
    Friend WithEvents Buttonショートカット作成 As Button
    Friend WithEvents CheckBox削除種別 As CheckBox
    Friend WithEvents CheckBox除外 As CheckBox
    Friend WithEvents CheckBox選抜 As CheckBox
    Friend WithEvents Button除外指定 As Button
    Friend WithEvents CheckBox_削除指示 As CheckBox
    Friend WithEvents ComboBox対象指定 As System.Windows.Forms.ComboBox
    Friend WithEvents Button複写対象の選択 As System.Windows.Forms.Button
    Friend WithEvents CheckBox適用COPY As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox短絡COPY As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox短切サイズ As System.Windows.Forms.ComboBox
    Friend WithEvents Label短切byte As System.Windows.Forms.Label
    Friend WithEvents Button設定保存 As System.Windows.Forms.Button
    Friend WithEvents CheckBox進行状況ダイアログを表示しない As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button終了時指定 As System.Windows.Forms.Button
    Friend WithEvents CheckBox空虚COPYする As CheckBox
    Friend WithEvents CheckBoxフォルダのみ As CheckBox
    Friend WithEvents PictureBox_Help As PictureBox
End Class
