''' <summary>
''' Previews and applies a search-and-replace on the source or destination folder of every saved
''' setting. 全読み込み loads each named setting through Module1.設定2, reads the folder picked by the
''' combo box, runs 置換 on it and fills the grid's table with name, old folder, marker and new
''' folder. It reruns whenever the combo box or either text box changes. Button置換実行 reloads each
''' marked setting, writes its new folder into Module1, saves it and closes the form.
''' </summary>
Public Class Form設定置換

    Dim ds As New DataSet1()

    Private Sub Form設定置換_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Index 1 picks the destination folder. The change raises SelectedIndexChanged, which
        ' fills the grid.
        Me.ComboBox置換対象.SelectedIndex = 1
    End Sub

    Private Sub Form設定置換_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        全読み込み()
    End Sub

    Private Sub 全読み込み()
        With Me.ds.設定置換
            .Rows.Clear()
            For Each name As String In Module1.設定2.GetNames
                ' G取得 must run first so that Get置換対象フォルダ reads this setting's folder.
                Module1.設定2.G取得(name)
                Dim s As String = Get置換対象フォルダ()
                Dim 新 As String = 置換(s)
                Dim kigou As String = " "
                If 新 <> s Then kigou = "➡"
                Dim r1 As DataRow = .NewRow
                r1.Item(0) = name
                r1.Item(1) = s
                r1.Item(2) = kigou
                r1.Item(3) = 新
                .Rows.Add(r1)
            Next
        End With
        Me.設定置換BindingSource1.DataSource = ds
        Me.DataGridView1.CurrentCell = Nothing
    End Sub

    Private Function Get置換対象フォルダ() As String
        Select Case Me.ComboBox置換対象.SelectedIndex
            Case 0 : Return Module1.G_元フォルダ
            Case Else : Return Module1.G_先フォルダ
        End Select
    End Function

    Private Sub Set置換対象フォルダ(フォルダ名 As String)
        Select Case Me.ComboBox置換対象.SelectedIndex
            Case 0 : Module1.G_元フォルダ = フォルダ名
            Case Else : Module1.G_先フォルダ = フォルダ名
        End Select
    End Sub

    Private Sub ComboBox置換対象_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox置換対象.SelectedIndexChanged
        全読み込み()
    End Sub

    Private Function 置換(s As String) As String
        Dim 検索文字列 As String = Me.TextBox検索文字列.Text
        Dim 置換文字列 As String = Me.TextBox置換文字列.Text
        If 検索文字列 = "" Then Return s
        ' Only the first match is replaced, ignoring case; "D:\Data\data" with "data"→"x" gives
        ' "D:\x\data".
        Return Replace(s, 検索文字列, 置換文字列, 1, 1, CompareMethod.Text)
    End Function

    Private Sub TextBox検索文字列_TextChanged(sender As Object, e As EventArgs) Handles TextBox検索文字列.TextChanged
        全読み込み()
    End Sub

    Private Sub TextBox置換文字列_TextChanged(sender As Object, e As EventArgs) Handles TextBox置換文字列.TextChanged
        If Me.TextBox検索文字列.Text <> "" Then 全読み込み()
    End Sub

    Private Sub Button置換実行_Click(sender As Object, e As EventArgs) Handles Button置換実行.Click
        With Me.ds.設定置換
            For Each row In .Rows
                Dim name As String = row(0).ToString
                Dim kigou As String = row(2).ToString()
                Dim フォルダ名 As String = row(3).ToString
                ' Only changed rows are saved, each reloaded first so only its folder is
                ' overwritten.
                If kigou = "➡" Then
                    Module1.設定2.G取得(name)
                    Me.Set置換対象フォルダ(フォルダ名)
                    Module1.設定2.G保存()
                End If
            Next
        End With

        Me.Close()

    End Sub

End Class
