<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form除外設定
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
        Me.Button閉じる = New System.Windows.Forms.Button()
        Me.ComboBox除外該当 = New System.Windows.Forms.ComboBox()
        Me.ComboBox除外位置 = New System.Windows.Forms.ComboBox()
        Me.NUD階層 = New System.Windows.Forms.NumericUpDown()
        Me.Label階層 = New System.Windows.Forms.Label()
        Me.ComboBox除外文字 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.NUD階層, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button閉じる
        '
        Me.Button閉じる.BackColor = System.Drawing.Color.Gainsboro
        Me.Button閉じる.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button閉じる.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button閉じる.Location = New System.Drawing.Point(1008, 28)
        Me.Button閉じる.Margin = New System.Windows.Forms.Padding(5)
        Me.Button閉じる.Name = "Button閉じる"
        Me.Button閉じる.Size = New System.Drawing.Size(101, 59)
        Me.Button閉じる.TabIndex = 0
        Me.Button閉じる.Text = "閉じる"
        Me.Button閉じる.UseVisualStyleBackColor = False
        '
        'ComboBox除外該当
        '
        Me.ComboBox除外該当.BackColor = System.Drawing.SystemColors.Control
        Me.ComboBox除外該当.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox除外該当.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBox除外該当.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox除外該当.FormattingEnabled = True
        Me.ComboBox除外該当.Items.AddRange(New Object() {"である", "でない"})
        Me.ComboBox除外該当.Location = New System.Drawing.Point(616, 32)
        Me.ComboBox除外該当.Margin = New System.Windows.Forms.Padding(5)
        Me.ComboBox除外該当.Name = "ComboBox除外該当"
        Me.ComboBox除外該当.Size = New System.Drawing.Size(113, 38)
        Me.ComboBox除外該当.TabIndex = 65
        '
        'ComboBox除外位置
        '
        Me.ComboBox除外位置.BackColor = System.Drawing.SystemColors.Control
        Me.ComboBox除外位置.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox除外位置.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBox除外位置.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox除外位置.FormattingEnabled = True
        Me.ComboBox除外位置.Items.AddRange(New Object() {"先頭文字が", "末尾文字が"})
        Me.ComboBox除外位置.Location = New System.Drawing.Point(324, 33)
        Me.ComboBox除外位置.Margin = New System.Windows.Forms.Padding(5)
        Me.ComboBox除外位置.Name = "ComboBox除外位置"
        Me.ComboBox除外位置.Size = New System.Drawing.Size(164, 38)
        Me.ComboBox除外位置.TabIndex = 62
        '
        'NUD階層
        '
        Me.NUD階層.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD階層.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUD階層.Location = New System.Drawing.Point(24, 28)
        Me.NUD階層.Margin = New System.Windows.Forms.Padding(5)
        Me.NUD階層.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NUD階層.Name = "NUD階層"
        Me.NUD階層.Size = New System.Drawing.Size(64, 51)
        Me.NUD階層.TabIndex = 66
        Me.NUD階層.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUD階層.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.NUD階層.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label階層
        '
        Me.Label階層.AutoSize = True
        Me.Label階層.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label階層.Location = New System.Drawing.Point(88, 40)
        Me.Label階層.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label階層.Name = "Label階層"
        Me.Label階層.Size = New System.Drawing.Size(218, 30)
        Me.Label階層.TabIndex = 67
        Me.Label階層.Text = "階層目のフォルダ名の"
        '
        'ComboBox除外文字
        '
        Me.ComboBox除外文字.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox除外文字.FormattingEnabled = True
        Me.ComboBox除外文字.Items.AddRange(New Object() {"_", "!", "▲", "×", "○", "●", "◎", "★", "★★", "★★★"})
        Me.ComboBox除外文字.Location = New System.Drawing.Point(503, 33)
        Me.ComboBox除外文字.Margin = New System.Windows.Forms.Padding(5)
        Me.ComboBox除外文字.MaxDropDownItems = 20
        Me.ComboBox除外文字.Name = "ComboBox除外文字"
        Me.ComboBox除外文字.Size = New System.Drawing.Size(100, 38)
        Me.ComboBox除外文字.TabIndex = 63
        Me.ComboBox除外文字.Text = "_"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(736, 40)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(219, 30)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "フォルダを除外します。"
        '
        'Form除外設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Wheat
        Me.ClientSize = New System.Drawing.Size(1145, 103)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button閉じる)
        Me.Controls.Add(Me.Label階層)
        Me.Controls.Add(Me.NUD階層)
        Me.Controls.Add(Me.ComboBox除外該当)
        Me.Controls.Add(Me.ComboBox除外文字)
        Me.Controls.Add(Me.ComboBox除外位置)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form除外設定"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.NUD階層, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button閉じる As Button
    Friend WithEvents ComboBox除外該当 As ComboBox
    Friend WithEvents ComboBox除外文字 As ComboBox
    Friend WithEvents ComboBox除外位置 As ComboBox
    Friend WithEvents NUD階層 As NumericUpDown
    Friend WithEvents Label階層 As Label
    Friend WithEvents Label2 As Label
End Class
