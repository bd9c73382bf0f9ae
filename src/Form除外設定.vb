''' <summary>
''' Dialog that edits the shared exclusion setting 除外指定. Load copies its level, position, match mode
''' and text into the controls, and FormClosed writes them back, so every way of closing saves. When
''' isFile is true, the captions and level messages swap フォルダ for ファイル. 表示反映 sets the level label to
''' one of two messages.
''' </summary>
Public Class Form除外設定

    Public isFile As Boolean

    Private Sub Form除外設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' isFile is read only here, so it must be set before the form is shown.
        If isFile = True Then
            Me.Text = Replaceフォルダをファイルに(Me.Text)
            Me.Label2.Text = Replaceフォルダをファイルに(Me.Label2.Text)
            階層msg0 = Replaceフォルダをファイルに(階層msg0)
            階層msg1 = Replaceフォルダをファイルに(階層msg1)
            表示反映()
        End If
        ' Assigning Value raises ValueChanged, which refreshes the label; the explicit 表示反映 below
        ' still covers an unchanged value.
        Me.NUD階層.Value = 除外指定.指定階層
        Me.ComboBox除外位置.SelectedIndex = 除外指定.位置
        Me.ComboBox除外該当.SelectedIndex = 除外指定.該当
        Me.ComboBox除外文字.Text = 除外指定.検査文字
        表示反映()
    End Sub

    Private Function Replaceフォルダをファイルに(f As String)
        Return Replace(f, "フォルダ", "ファイル")
    End Function

    Private Sub Form除外設定_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        除外指定.指定階層 = Convert.ToInt32(Me.NUD階層.Value)
        除外指定.位置 = Me.ComboBox除外位置.SelectedIndex
        除外指定.該当 = Me.ComboBox除外該当.SelectedIndex
        除外指定.検査文字 = Me.ComboBox除外文字.Text
    End Sub

    Private Sub NUD階層_ValueChanged(sender As Object, e As EventArgs) Handles NUD階層.ValueChanged
        表示反映()
    End Sub

    Dim 階層msg0 As String = "　全てのフォルダ名の"
    Dim 階層msg1 As String = "階層目のフォルダ名の"

    Private Sub 表示反映()
        ' For example, level 0 shows the all-names message and level 2 shows the per-level
        ' message.
        If Me.NUD階層.Value = 0 Then
            Me.Label階層.Text = 階層msg0
        Else
            Me.Label階層.Text = 階層msg1
        End If
    End Sub

    Private Sub Button閉じる_Click(sender As Object, e As EventArgs) Handles Button閉じる.Click
        Me.Close()
    End Sub
End Class
