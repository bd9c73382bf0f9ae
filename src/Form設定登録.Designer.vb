<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form設定登録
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
        Me.Button登録 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox設定名 = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Button登録
        '
        Me.Button登録.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button登録.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button登録.Location = New System.Drawing.Point(602, 13)
        Me.Button登録.Margin = New System.Windows.Forms.Padding(5)
        Me.Button登録.Name = "Button登録"
        Me.Button登録.Size = New System.Drawing.Size(102, 51)
        Me.Button登録.TabIndex = 0
        Me.Button登録.Text = "登録"
        Me.Button登録.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(0, 19)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 30)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "設定名："
        '
        'ComboBox設定名
        '
        Me.ComboBox設定名.FormattingEnabled = True
        Me.ComboBox設定名.Location = New System.Drawing.Point(104, 16)
        Me.ComboBox設定名.Name = "ComboBox設定名"
        Me.ComboBox設定名.Size = New System.Drawing.Size(480, 38)
        Me.ComboBox設定名.TabIndex = 3
        '
        'Form設定登録
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(712, 86)
        Me.Controls.Add(Me.ComboBox設定名)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button登録)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form設定登録"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "　設定保存"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button登録 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBox設定名 As ComboBox
End Class
