' Lists the settings-set files in the settings folder by name and switches the application between
' them. Choosing a set saves the current one, loads the chosen file, refreshes the companion list
' form and applies it to Form1. Context-menu items add, rename and delete sets, and each refreshes
' the list afterwards. The companion form in form設定リスト must be assigned before this form is shown,
' because loading a set, closing and moving all use it.
Imports System.ComponentModel
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Public Class Form設定集合の選択
    Public form設定リスト As Form設定リスト

    Private Sub Form設定集合の選択_Load(sender As Object, e As EventArgs) Handles Me.Load
        設定集合のリスト()

        Dim s設定集合名 As String = 設定2.設定集合名()
        ' The current set's name is selected only if a file with that name exists; otherwise
        ' nothing is selected.
        If ListBox1.Items.Contains(s設定集合名) Then
            ListBox1.SelectedItem = 設定2.設定集合名
        End If
    End Sub

    Private Sub Form設定集合の選択_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        form設定リスト.Form設定集合の選択isOpen = False
        form設定リスト.CheckBox設定集合.Checked = False
    End Sub

    Public Sub 設定集合のリスト()
        With Me.ListBox1
            .Items.Clear()
            ' Items hold file names without the extension, and GetPath rebuilds the full path from
            ' a name. For example, item "A" becomes 設定フォルダpath()\A followed by C_設定集合の拡張子.
            Dim files As String() = Directory.GetFiles(設定フォルダpath(), "*" & C_設定集合の拡張子)
            For Each f As String In files
                .Items.Add(Path.GetFileNameWithoutExtension(f))
            Next
        End With
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        ' The focus check limits this to user clicks, so assigning SelectedItem in code (in Load
        ' or after a rename) does not save and reload.
        If Me.ListBox1.Focused Then
            選択()
            My.Settings.既定設定集合名 = ListBox1.SelectedItem
        End If
    End Sub

    Public Sub 選択()
        設定2.save()
        Dim path = GetPath()
        設定2.load(path)
        form設定リスト.listup()

        Form1.設定変更(G_設定名)
    End Sub

    Private Function GetPath() As String
        Return GetPath(Me.ListBox1.SelectedItem)
    End Function
    Private Function GetPath(名 As String) As String
        Return Path.Combine(設定フォルダpath(), 名 & C_設定集合の拡張子)
    End Function

    Private Sub ToolStripMenuItem_追加_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_追加.Click
        Dim f = New Form設定集合の新規作成
        If f.ShowDialog() = DialogResult.OK Then
            設定集合のリスト()
        End If
        f.Dispose()
    End Sub

    Private Sub ToolStripMenuItem_削除_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_削除.Click
        Dim path = GetPath()

        Dim f = New Form_MsgBox("設定集合:" & Me.ListBox1.SelectedItem & " を削除します", "確認", MessageBoxButtons.OKCancel)
        If f.ShowDialog() = DialogResult.OK Then
            Try
                ' The file goes to the recycle bin, and the list is refreshed on both success and
                ' failure so it matches the folder.
                My.Computer.FileSystem.DeleteFile(path, UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin)
                設定集合のリスト()

            Catch ex As Exception
                設定集合のリスト()
                BeepMsg(ex.Message, "削除エラー")
            End Try

        End If
    End Sub

    Private Sub Button_Menu_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub ContextMenuStrip_Menu_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip_Menu.Opening
        ' Delete is only offered when an item is selected, because GetPath needs a selected name.
        ToolStripMenuItem_削除.Enabled = (ListBox1.SelectedIndex >= 0)
    End Sub

    Private Sub ToolStripMenuItem_名前の変更_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_名前の変更.Click
        Dim 元名 As String = ListBox1.SelectedItem

        With New Form設定集合の名前変更
            .TextBox1.Text = 元名
            If .ShowDialog() = DialogResult.OK Then
                Dim 新名 = .TextBox1.Text
                リネーム(元名, 新名)
            End If
            .Dispose()
        End With
    End Sub

    Private Sub リネーム(元名 As String, 新名 As String)
        ' File.Move fails if a file with the new name already exists, and the error is then shown
        ' to the user.
        If 元名 = 新名 Then Exit Sub
        Dim path_new = GetPath(新名)
        Dim path_old = GetPath(元名)
        Try
            IO.File.Move(path_old, path_new)
            設定集合のリスト()
            Me.ListBox1.SelectedItem = 新名
        Catch ex As Exception
            BeepMsg(ex.Message, "リネームエラー")
        End Try
    End Sub

    Private Sub Form設定集合の選択_Move(sender As Object, e As EventArgs) Handles MyBase.Move
        ' This runs only while this form is active, so dragging it keeps the companion form level
        ' with it and directly to its right.
        If Form.ActiveForm Is Me Then
            With form設定リスト
                .Top = Top
                .Left = Left + Width
            End With
        End If
    End Sub

    Private Sub SettingFolderSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SettingFolderSToolStripMenuItem.Click
        Dim dir = My.Application.Info.DirectoryPath & "\Settings"
        ProcessStart(dir)
    End Sub
End Class
