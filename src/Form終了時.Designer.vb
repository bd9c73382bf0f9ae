<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form終了時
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
        Me.RadioButton閉じる = New System.Windows.Forms.RadioButton()
        Me.RadioButtonスタンバイ = New System.Windows.Forms.RadioButton()
        Me.RadioButton休止状態 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonシャットダウン = New System.Windows.Forms.RadioButton()
        Me.RadioButtonそのまま = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RadioButton閉じる
        '
        Me.RadioButton閉じる.AutoSize = True
        Me.RadioButton閉じる.Location = New System.Drawing.Point(24, 76)
        Me.RadioButton閉じる.Name = "RadioButton閉じる"
        Me.RadioButton閉じる.Size = New System.Drawing.Size(149, 34)
        Me.RadioButton閉じる.TabIndex = 0
        Me.RadioButton閉じる.Text = "閉じる (&C)"
        Me.RadioButton閉じる.UseVisualStyleBackColor = True
        '
        'RadioButtonスタンバイ
        '
        Me.RadioButtonスタンバイ.AutoSize = True
        Me.RadioButtonスタンバイ.Location = New System.Drawing.Point(24, 124)
        Me.RadioButtonスタンバイ.Name = "RadioButtonスタンバイ"
        Me.RadioButtonスタンバイ.Size = New System.Drawing.Size(179, 34)
        Me.RadioButtonスタンバイ.TabIndex = 1
        Me.RadioButtonスタンバイ.Text = "スタンバイ (&S)"
        Me.RadioButtonスタンバイ.UseVisualStyleBackColor = True
        '
        'RadioButton休止状態
        '
        Me.RadioButton休止状態.AutoSize = True
        Me.RadioButton休止状態.Location = New System.Drawing.Point(24, 172)
        Me.RadioButton休止状態.Name = "RadioButton休止状態"
        Me.RadioButton休止状態.Size = New System.Drawing.Size(186, 34)
        Me.RadioButton休止状態.TabIndex = 2
        Me.RadioButton休止状態.Text = "休止状態 (&Z)"
        Me.RadioButton休止状態.UseVisualStyleBackColor = True
        '
        'RadioButtonシャットダウン
        '
        Me.RadioButtonシャットダウン.AutoSize = True
        Me.RadioButtonシャットダウン.Location = New System.Drawing.Point(24, 220)
        Me.RadioButtonシャットダウン.Name = "RadioButtonシャットダウン"
        Me.RadioButtonシャットダウン.Size = New System.Drawing.Size(212, 34)
        Me.RadioButtonシャットダウン.TabIndex = 3
        Me.RadioButtonシャットダウン.Text = "シャットダウン (&D)"
        Me.RadioButtonシャットダウン.UseVisualStyleBackColor = True
        '
        'RadioButtonそのまま
        '
        Me.RadioButtonそのまま.AutoSize = True
        Me.RadioButtonそのまま.Location = New System.Drawing.Point(24, 28)
        Me.RadioButtonそのまま.Name = "RadioButtonそのまま"
        Me.RadioButtonそのまま.Size = New System.Drawing.Size(172, 34)
        Me.RadioButtonそのまま.TabIndex = 4
        Me.RadioButtonそのまま.Text = "そのまま (&W)"
        Me.RadioButtonそのまま.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RadioButtonそのまま)
        Me.GroupBox1.Controls.Add(Me.RadioButtonシャットダウン)
        Me.GroupBox1.Controls.Add(Me.RadioButton休止状態)
        Me.GroupBox1.Controls.Add(Me.RadioButtonスタンバイ)
        Me.GroupBox1.Controls.Add(Me.RadioButton閉じる)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(16, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(256, 276)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'ButtonOK
        '
        Me.ButtonOK.BackColor = System.Drawing.Color.Gainsboro
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOK.Location = New System.Drawing.Point(96, 284)
        Me.ButtonOK.Margin = New System.Windows.Forms.Padding(5)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(101, 51)
        Me.ButtonOK.TabIndex = 6
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = False
        '
        'Form終了時
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(287, 348)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Form終了時"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = " 終了時動作指定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RadioButton閉じる As RadioButton
    Friend WithEvents RadioButtonスタンバイ As RadioButton
    Friend WithEvents RadioButton休止状態 As RadioButton
    Friend WithEvents RadioButtonシャットダウン As RadioButton
    Friend WithEvents RadioButtonそのまま As RadioButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ButtonOK As Button
End Class
