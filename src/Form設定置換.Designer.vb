<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form設定置換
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form設定置換))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ComboBox置換対象 = New System.Windows.Forms.ComboBox()
        Me.TextBox検索文字列 = New System.Windows.Forms.TextBox()
        Me.TextBox置換文字列 = New System.Windows.Forms.TextBox()
        Me.Button置換実行 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.設定置換BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New FitCopy.DataSet1()
        Me.設定名DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.フォルダ名DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.処理記号DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.新フォルダ名DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.設定置換BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.設定名DataGridViewTextBoxColumn, Me.フォルダ名DataGridViewTextBoxColumn, Me.処理記号DataGridViewTextBoxColumn, Me.新フォルダ名DataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.設定置換BindingSource1
        Me.DataGridView1.Location = New System.Drawing.Point(8, 164)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 33
        Me.DataGridView1.Size = New System.Drawing.Size(1044, 424)
        Me.DataGridView1.TabIndex = 0
        '
        'ComboBox置換対象
        '
        Me.ComboBox置換対象.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox置換対象.FormattingEnabled = True
        Me.ComboBox置換対象.Items.AddRange(New Object() {"元フォルダ", "先フォルダ"})
        Me.ComboBox置換対象.Location = New System.Drawing.Point(160, 4)
        Me.ComboBox置換対象.Name = "ComboBox置換対象"
        Me.ComboBox置換対象.Size = New System.Drawing.Size(200, 38)
        Me.ComboBox置換対象.TabIndex = 1
        '
        'TextBox検索文字列
        '
        Me.TextBox検索文字列.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox検索文字列.Location = New System.Drawing.Point(160, 8)
        Me.TextBox検索文字列.Name = "TextBox検索文字列"
        Me.TextBox検索文字列.Size = New System.Drawing.Size(353, 38)
        Me.TextBox検索文字列.TabIndex = 2
        '
        'TextBox置換文字列
        '
        Me.TextBox置換文字列.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox置換文字列.Location = New System.Drawing.Point(179, 8)
        Me.TextBox置換文字列.Name = "TextBox置換文字列"
        Me.TextBox置換文字列.Size = New System.Drawing.Size(341, 38)
        Me.TextBox置換文字列.TabIndex = 3
        '
        'Button置換実行
        '
        Me.Button置換実行.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button置換実行.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button置換実行.ForeColor = System.Drawing.Color.Black
        Me.Button置換実行.Location = New System.Drawing.Point(856, 108)
        Me.Button置換実行.Name = "Button置換実行"
        Me.Button置換実行.Size = New System.Drawing.Size(193, 48)
        Me.Button置換実行.TabIndex = 4
        Me.Button置換実行.Text = "置換実行"
        Me.Button置換実行.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Teal
        Me.Label3.Location = New System.Drawing.Point(16, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(143, 30)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "検索文字列:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Teal
        Me.Label1.Location = New System.Drawing.Point(11, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(167, 30)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "➡置換文字列:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Teal
        Me.Label2.Location = New System.Drawing.Point(40, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 30)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "置換対象:"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 48)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox検索文字列)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TextBox置換文字列)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1057, 56)
        Me.SplitContainer1.SplitterDistance = 522
        Me.SplitContainer1.TabIndex = 7
        '
        '設定置換BindingSource1
        '
        Me.設定置換BindingSource1.DataMember = "設定置換"
        Me.設定置換BindingSource1.DataSource = Me.DataSet1
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        '設定名DataGridViewTextBoxColumn
        '
        Me.設定名DataGridViewTextBoxColumn.DataPropertyName = "設定名"
        Me.設定名DataGridViewTextBoxColumn.HeaderText = "設定名"
        Me.設定名DataGridViewTextBoxColumn.Name = "設定名DataGridViewTextBoxColumn"
        Me.設定名DataGridViewTextBoxColumn.ReadOnly = True
        Me.設定名DataGridViewTextBoxColumn.Width = 5
        '
        'フォルダ名DataGridViewTextBoxColumn
        '
        Me.フォルダ名DataGridViewTextBoxColumn.DataPropertyName = "フォルダ名"
        Me.フォルダ名DataGridViewTextBoxColumn.HeaderText = "フォルダ名"
        Me.フォルダ名DataGridViewTextBoxColumn.Name = "フォルダ名DataGridViewTextBoxColumn"
        Me.フォルダ名DataGridViewTextBoxColumn.ReadOnly = True
        Me.フォルダ名DataGridViewTextBoxColumn.Width = 5
        '
        '処理記号DataGridViewTextBoxColumn
        '
        Me.処理記号DataGridViewTextBoxColumn.DataPropertyName = "処理記号"
        Me.処理記号DataGridViewTextBoxColumn.HeaderText = "⇨"
        Me.処理記号DataGridViewTextBoxColumn.Name = "処理記号DataGridViewTextBoxColumn"
        Me.処理記号DataGridViewTextBoxColumn.ReadOnly = True
        Me.処理記号DataGridViewTextBoxColumn.Width = 5
        '
        '新フォルダ名DataGridViewTextBoxColumn
        '
        Me.新フォルダ名DataGridViewTextBoxColumn.DataPropertyName = "新フォルダ名"
        Me.新フォルダ名DataGridViewTextBoxColumn.HeaderText = "新フォルダ名"
        Me.新フォルダ名DataGridViewTextBoxColumn.Name = "新フォルダ名DataGridViewTextBoxColumn"
        Me.新フォルダ名DataGridViewTextBoxColumn.ReadOnly = True
        Me.新フォルダ名DataGridViewTextBoxColumn.Width = 5
        '
        'Form設定置換
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1063, 600)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Button置換実行)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBox置換対象)
        Me.Controls.Add(Me.DataGridView1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Form設定置換"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "設定のフォルダパスを置換"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.設定置換BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents ComboBox置換対象 As ComboBox
    Friend WithEvents TextBox検索文字列 As TextBox
    Friend WithEvents TextBox置換文字列 As TextBox
    Friend WithEvents Button置換実行 As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents 設定置換BindingSource1 As BindingSource
    Friend WithEvents DataSet1 As DataSet1
    Friend WithEvents 設定名DataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents フォルダ名DataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents 処理記号DataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents 新フォルダ名DataGridViewTextBoxColumn As DataGridViewTextBoxColumn
End Class
