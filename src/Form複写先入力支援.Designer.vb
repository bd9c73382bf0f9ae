<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form複写先入力支援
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
        Me.先_親フォルダへButton = New System.Windows.Forms.Button
        Me.Buttonバックアップ先 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox転送先フォルダパス = New System.Windows.Forms.TextBox
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.CheckBox先 = New System.Windows.Forms.CheckBox
        Me.ComboBox_バックアップ基本フォルダ = New System.Windows.Forms.ComboBox
        Me.ComboBoxサブフォルダ = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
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
        Me.先_親フォルダへButton.Location = New System.Drawing.Point(471, 16)
        Me.先_親フォルダへButton.Margin = New System.Windows.Forms.Padding(0)
        Me.先_親フォルダへButton.Name = "先_親フォルダへButton"
        Me.先_親フォルダへButton.Size = New System.Drawing.Size(20, 23)
        Me.先_親フォルダへButton.TabIndex = 3
        Me.先_親フォルダへButton.Text = "◀"
        Me.先_親フォルダへButton.UseVisualStyleBackColor = False
        '
        'Buttonバックアップ先
        '
        Me.Buttonバックアップ先.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Buttonバックアップ先.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Buttonバックアップ先.FlatAppearance.BorderSize = 0
        Me.Buttonバックアップ先.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Buttonバックアップ先.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonバックアップ先.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonバックアップ先.ForeColor = System.Drawing.Color.Blue
        Me.Buttonバックアップ先.Location = New System.Drawing.Point(4, 14)
        Me.Buttonバックアップ先.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Buttonバックアップ先.Name = "Buttonバックアップ先"
        Me.Buttonバックアップ先.Size = New System.Drawing.Size(116, 22)
        Me.Buttonバックアップ先.TabIndex = 0
        Me.Buttonバックアップ先.TabStop = False
        Me.Buttonバックアップ先.Text = "複写先基本フォルダ:"
        Me.Buttonバックアップ先.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(108, 50)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "サブフォルダ:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.Location = New System.Drawing.Point(12, 80)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "複写先フォルダパス:"
        '
        'TextBox転送先フォルダパス
        '
        Me.TextBox転送先フォルダパス.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox転送先フォルダパス.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox転送先フォルダパス.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox転送先フォルダパス.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBox転送先フォルダパス.Location = New System.Drawing.Point(116, 80)
        Me.TextBox転送先フォルダパス.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TextBox転送先フォルダパス.Name = "TextBox転送先フォルダパス"
        Me.TextBox転送先フォルダパス.ReadOnly = True
        Me.TextBox転送先フォルダパス.Size = New System.Drawing.Size(372, 23)
        Me.TextBox転送先フォルダパス.TabIndex = 7
        Me.TextBox転送先フォルダパス.TabStop = False
        '
        'ButtonOK
        '
        Me.ButtonOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOK.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.ButtonOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.ButtonOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FloralWhite
        Me.ButtonOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOK.Location = New System.Drawing.Point(116, 104)
        Me.ButtonOK.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(92, 26)
        Me.ButtonOK.TabIndex = 9
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = False
        '
        'ButtonCancel
        '
        Me.ButtonCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.ButtonCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.ButtonCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FloralWhite
        Me.ButtonCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonCancel.Location = New System.Drawing.Point(220, 104)
        Me.ButtonCancel.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(92, 26)
        Me.ButtonCancel.TabIndex = 8
        Me.ButtonCancel.Text = "キャンセル"
        Me.ButtonCancel.UseVisualStyleBackColor = False
        '
        'CheckBox先
        '
        Me.CheckBox先.AutoSize = True
        Me.CheckBox先.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox先.Location = New System.Drawing.Point(124, 0)
        Me.CheckBox先.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CheckBox先.Name = "CheckBox先"
        Me.CheckBox先.Size = New System.Drawing.Size(36, 20)
        Me.CheckBox先.TabIndex = 1
        Me.CheckBox先.Text = " "
        Me.CheckBox先.UseVisualStyleBackColor = True
        Me.CheckBox先.Visible = False
        '
        'ComboBox_バックアップ基本フォルダ
        '
        Me.ComboBox_バックアップ基本フォルダ.AllowDrop = True
        Me.ComboBox_バックアップ基本フォルダ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox_バックアップ基本フォルダ.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "バックアップ基本フォルダ", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBox_バックアップ基本フォルダ.FormattingEnabled = True
        Me.ComboBox_バックアップ基本フォルダ.Location = New System.Drawing.Point(120, 16)
        Me.ComboBox_バックアップ基本フォルダ.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.ComboBox_バックアップ基本フォルダ.MaxDropDownItems = 30
        Me.ComboBox_バックアップ基本フォルダ.Name = "ComboBox_バックアップ基本フォルダ"
        Me.ComboBox_バックアップ基本フォルダ.Size = New System.Drawing.Size(351, 23)
        Me.ComboBox_バックアップ基本フォルダ.TabIndex = 2
        Me.ComboBox_バックアップ基本フォルダ.Text = My.MySettings.Default.バックアップ基本フォルダ
        '
        'ComboBoxサブフォルダ
        '
        Me.ComboBoxサブフォルダ.AllowDrop = True
        Me.ComboBoxサブフォルダ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxサブフォルダ.FormattingEnabled = True
        Me.ComboBoxサブフォルダ.Location = New System.Drawing.Point(184, 48)
        Me.ComboBoxサブフォルダ.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.ComboBoxサブフォルダ.MaxDropDownItems = 30
        Me.ComboBoxサブフォルダ.Name = "ComboBoxサブフォルダ"
        Me.ComboBoxサブフォルダ.Size = New System.Drawing.Size(259, 23)
        Me.ComboBoxサブフォルダ.TabIndex = 10
        '
        'Form複写先入力支援
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Ivory
        Me.ClientSize = New System.Drawing.Size(500, 143)
        Me.Controls.Add(Me.ComboBoxサブフォルダ)
        Me.Controls.Add(Me.ComboBox_バックアップ基本フォルダ)
        Me.Controls.Add(Me.CheckBox先)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.TextBox転送先フォルダパス)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Buttonバックアップ先)
        Me.Controls.Add(Me.先_親フォルダへButton)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "Form複写先入力支援"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "　複写先フォルダ入力支援"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBox_バックアップ基本フォルダ As System.Windows.Forms.ComboBox
    Friend WithEvents 先_親フォルダへButton As System.Windows.Forms.Button
    Friend WithEvents Buttonバックアップ先 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox転送先フォルダパス As System.Windows.Forms.TextBox
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents CheckBox先 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxサブフォルダ As System.Windows.Forms.ComboBox
End Class
