' Offers unused one-letter names for a new settings set and creates that set's file in the
' settings folder. Loading and creating both build the path through GetFilePath. Creating never
' overwrites an existing file. It writes either 設定2's contents or an empty file.
Imports System.IO

Public Class Form設定集合の新規作成
    Private Sub Form設定集合の新規作成_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Formをマウス位置に配置(Me, Button作成)
        Call SetNames()
    End Sub

    Private Sub SetNames()
        With ComboBox設定集合名
            ' 65 is the character code of "A", so i = 0..25 yields "A" through "Z".
            Dim codeA As Integer = 65
            For i = 0 To 25
                Dim 名 As String = Chr(codeA + i)
                If File.Exists(GetFilePath(名)) = False Then
                    .Items.Add(名)
                End If
            Next
            ' If all 26 letter files already exist, the list stays empty and nothing is selected.
            If (.Items.Count > 0) Then .SelectedIndex = 0
        End With
    End Sub

    Private Sub Label設定集合名_Click(sender As Object, e As EventArgs) Handles Label設定集合名.Click
        ProcessStart(設定フォルダpath())
    End Sub

    Private Sub Button作成_Click(sender As Object, e As EventArgs) Handles Button作成.Click
        ' Text is read rather than the selected item, so a typed name not in the list is also
        ' accepted.
        Dim path = GetFilePath(禁止文字を全角化(ComboBox設定集合名.Text))
        If File.Exists(path) Then
            警告msg()
        Else
            If CheckBox現在の設定集合内容を複写する.Checked Then
                設定2.Write(path)
            Else
                TextWrite(path, "")
            End If
        End If
    End Sub

    Private Function GetFilePath(名 As String) As String
        Return System.IO.Path.Combine(設定フォルダpath(), 名 & C_設定集合の拡張子)
    End Function

    Private Sub 警告msg()
        BeepMsg("指定した設定集合は既に存在します", "実行中止")
    End Sub
End Class
