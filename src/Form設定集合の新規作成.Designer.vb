<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form設定集合の新規作成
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
        Me.Label設定集合名 = New System.Windows.Forms.Label()
        Me.Button作成 = New System.Windows.Forms.Button()
        Me.CheckBox現在の設定集合内容を複写する = New System.Windows.Forms.CheckBox()
        Me.ComboBox設定集合名 = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label設定集合名
        '
        Me.Label設定集合名.AutoSize = True
        Me.Label設定集合名.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label設定集合名.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label設定集合名.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label設定集合名.ForeColor = System.Drawing.Color.Blue
        Me.Label設定集合名.Location = New System.Drawing.Point(8, 23)
        Me.Label設定集合名.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label設定集合名.Name = "Label設定集合名"
        Me.Label設定集合名.Size = New System.Drawing.Size(157, 30)
        Me.Label設定集合名.TabIndex = 4
        Me.Label設定集合名.Text = "設定集合名："
        '
        'Button作成
        '
        Me.Button作成.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button作成.BackColor = System.Drawing.Color.Gainsboro
        Me.Button作成.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button作成.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Fuchsia
        Me.Button作成.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button作成.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button作成.Location = New System.Drawing.Point(416, 84)
        Me.Button作成.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Button作成.Name = "Button作成"
        Me.Button作成.Size = New System.Drawing.Size(108, 47)
        Me.Button作成.TabIndex = 5
        Me.Button作成.Text = "作成"
        Me.Button作成.UseVisualStyleBackColor = False
        '
        'CheckBox現在の設定集合内容を複写する
        '
        Me.CheckBox現在の設定集合内容を複写する.AutoSize = True
        Me.CheckBox現在の設定集合内容を複写する.ForeColor = System.Drawing.Color.Black
        Me.CheckBox現在の設定集合内容を複写する.Location = New System.Drawing.Point(24, 92)
        Me.CheckBox現在の設定集合内容を複写する.Name = "CheckBox現在の設定集合内容を複写する"
        Me.CheckBox現在の設定集合内容を複写する.Size = New System.Drawing.Size(361, 34)
        Me.CheckBox現在の設定集合内容を複写する.TabIndex = 6
        Me.CheckBox現在の設定集合内容を複写する.Text = "現在の設定集合内容を複写する"
        Me.CheckBox現在の設定集合内容を複写する.UseVisualStyleBackColor = True
        '
        'ComboBox設定集合名
        '
        Me.ComboBox設定集合名.FormattingEnabled = True
        Me.ComboBox設定集合名.Location = New System.Drawing.Point(176, 20)
        Me.ComboBox設定集合名.Name = "ComboBox設定集合名"
        Me.ComboBox設定集合名.Size = New System.Drawing.Size(240, 38)
        Me.ComboBox設定集合名.TabIndex = 7
        '
        'Form設定集合の新規作成
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.PaleTurquoise
        Me.ClientSize = New System.Drawing.Size(539, 158)
        Me.Controls.Add(Me.ComboBox設定集合名)
        Me.Controls.Add(Me.CheckBox現在の設定集合内容を複写する)
        Me.Controls.Add(Me.Button作成)
        Me.Controls.Add(Me.Label設定集合名)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "Form設定集合の新規作成"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "設定集合の新規作成"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label設定集合名 As Label
    Friend WithEvents Button作成 As Button
    Friend WithEvents CheckBox現在の設定集合内容を複写する As CheckBox
    Friend WithEvents ComboBox設定集合名 As ComboBox
End Class
