''' <summary>
''' Lets the user save, copy or rename a named settings entry through 設定2. Callers set the two mode
''' flags before the form loads, and they choose the title and the starting name. The combo box then
''' lists suggested names built from the trailing folders of G_元フォルダ. Each text edit or pick checks
''' whether the name already exists, which sets the button's label, color and enabled state.
''' </summary>
Public Class Form設定登録
    Public 複写モード As Boolean = False
    Public RenameMode As Boolean = False
    Private Sub Form設定登録_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If RenameMode Then
            Text = "設定名変更"
            ComboBox設定名.Text = G_設定名
        Else
            If 複写モード Then
                ComboBox設定名.Text = ""
                Text = "設定登録"
            Else
                ComboBox設定名.Text = G_設定名
                Text = "設定保存"
            End If
        End If

        お勧めリスト設定()
        Button登録状態設定()

    End Sub
    Private Sub お勧めリスト設定()
        Dim パート = Split(G_元フォルダ, "\")
        With ComboBox設定名
            .Items.Clear()
            Dim 設定名 = ""
            ' Builds suffixes from the right: for "C:\a\b" the items are "b", "a b", "C: a b".
            For p = パート.Length - 1 To 0 Step -1
                設定名 = パート(p) & " " & 設定名
                .Items.Add(設定名.Trim)
            Next
        End With
    End Sub

    Private Sub Button登録_MouseEnter(sender As Object, e As EventArgs) Handles Button登録.MouseEnter
    End Sub

    Private Sub Button登録_Click(sender As Object, e As EventArgs) Handles Button登録.Click
        ' A rename deletes the old entry before registering the new name.
        If RenameMode Then
            設定2.削除(G_設定名)
        End If
        設定2.登録(ComboBox設定名.Text)
    End Sub
    Private Sub ComboBox設定名_TextUpdate(sender As Object, e As EventArgs) Handles ComboBox設定名.TextUpdate
        Button登録状態設定()
    End Sub
    Private Sub Button登録状態設定()
        Button登録.Enabled = True
        Button登録.ForeColor = Color.Black
        If 設定2.Exist(ComboBox設定名.Text) Then
            ' 設定名が既存の場合
            If RenameMode Or 複写モード Then
                Button登録.Enabled = False
                Exit Sub
            End If
            Button登録.Text = "更新"
        Else
            ' 設定名が新規の場合
            If RenameMode Then
                Button登録.Text = "変更"
            Else
                Button登録.Text = "登録"
                Button登録.ForeColor = Color.Red
            End If
        End If
    End Sub

    Private Sub ComboBox設定名_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox設定名.SelectedIndexChanged
        Button登録状態設定()
    End Sub
End Class
