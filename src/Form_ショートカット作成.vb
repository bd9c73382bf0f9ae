' Lets the user create a Windows shortcut or a batch file that starts this executable again with
' command-line parameters. The caller sets パラメータ and 設定集合の場合 before the form loads. Load then
' fills the save-folder combo with candidate folders chosen by 設定集合の場合. Both create buttons go
' through GetFilePath, which checks that the folder exists and builds the name from the text box.
' The file's command line is always パラメータ followed by the flags that Getパラメータ adds from the check
' boxes.
Imports System.IO

Public Class Form_ショートカット作成

    Public パラメータ As String
    Public 設定集合の場合 As Boolean = False

    Private Sub Form_ショートカット作成_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This is set outside the Try, so the default end action is chosen even if the folder
        ' setup throws.
        ComboBox終了時.SelectedIndex = 1
        Try
            If 設定集合の場合 Then
                設定集合の時の設定()
            Else
                個別ショートカットの時の設定()
            End If
            ' Index 0 is the desktop folder. Any exception from setup is swallowed, so the form
            ' still opens.
            ComboBox保存フォルダ.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub

    Private Sub 個別ショートカットの時の設定()
        ' For example, with G_元フォルダ "D:\A" the default name begins "A → ", followed by the
        ' destination path as processed by 禁止文字を全角化.
        TextBox作成ファイル名.Text = Path.GetFileName(G_元フォルダ) & " → " & 禁止文字を全角化(G_先フォルダ)
        Dim 実元フォルダPath = ボリューム名形式pathを通常pathに(G_元フォルダ)
        Dim 実先フォルダPath = ボリューム名形式pathを通常pathに(G_先フォルダ)
        With ComboBox保存フォルダ
            .Items.Add(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
            .Items.Add(実元フォルダPath)
            .Items.Add(実先フォルダPath)
            ' This adds the root of the destination path, for example "D:\".
            .Items.Add(Path.GetPathRoot(実先フォルダPath))
        End With
    End Sub

    Private Sub 設定集合の時の設定() '設定集合の時
        TextBox作成ファイル名.Text = Path.GetFileNameWithoutExtension(設定2.設定filePath)
        Dim 実元フォルダPath = ボリューム名形式pathを通常pathに(G_元フォルダ)
        Dim 実先フォルダPath = ボリューム名形式pathを通常pathに(G_先フォルダ)
        With ComboBox保存フォルダ
            .Items.Add(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
            ' For a settings collection, the parent folders are offered instead of the folders
            ' themselves.
            .Items.Add(Path.GetDirectoryName(実元フォルダPath))
            .Items.Add(Path.GetDirectoryName(実先フォルダPath))
            .Items.Add(Path.GetPathRoot(実先フォルダPath))
        End With
    End Sub

    Private Function Getパラメータ() As String
        Dim 追加パラメータ As String = ""
        If G_進行状況ダイアログを表示しない Then 追加パラメータ &= " /PD"
        If CheckBox起動後即実行.Checked Then 追加パラメータ &= " /RUN"
        ' Only the first character of the selected item is used. An item starting with "S" gives "
        ' /ES".
        If CheckBox終了時動作.Checked Then 追加パラメータ &= " /E" & Mid(CStr(ComboBox終了時.SelectedItem), 1, 1)
        ' Each flag carries its own leading space, so it can be appended directly after パラメータ.
        Return パラメータ & 追加パラメータ
    End Function

    Private Sub Makeショートカット(ショートカットのパス As String)

        Dim 実体ファイルのパス = Application.ExecutablePath
        Dim 作業フォルダ = My.Application.Info.DirectoryPath
        Dim errMSG = Makeショートカットファイル(ショートカットのパス, 実体ファイルのパス, Getパラメータ(), 作業フォルダ)
        ' An empty message means success.
        If errMSG <> "" Then
            BeepMsg(errMSG, "Makeショートカット失敗")
        End If
    End Sub

    Private Sub Button_ショート作成_Click(sender As Object, e As EventArgs) Handles Button_ショート作成.Click
        Dim filepath = GetFilePath(".lnk")
        If filepath = "" Then Exit Sub
        Makeショートカット(filepath)
        Me.Close()
    End Sub

    Private Function GetFilePath(拡張子 As String) As String
        Dim folderPath = GetFolderPath()
        If folderPath = "" Then Return ""
        Return Path.Combine(folderPath, GetFileName(拡張子))
    End Function

    Private Function GetFileName(拡張子 As String) As String
        Return 禁止文字を全角化(TextBox作成ファイル名.Text) & 拡張子
    End Function

    Private Function GetFolderPath() As String
        ' The combo text may have been typed by the user, so it is converted before the existence
        ' check.
        Dim folderPath = ボリューム名形式pathを通常pathに(ComboBox保存フォルダ.Text)
        If フォルダ確認(folderPath) = False Then Return ""
        Return folderPath
    End Function

    Private Function フォルダ確認(path As String) As Boolean
        If IO.Directory.Exists(path) = False Then
            BeepMsg("保存フォルダが存在しません", "フォルダ不在")
            Return False
        End If
        Return True
    End Function

    Private Sub Buttonショートカットの保存フォルダ_Click(sender As Object, e As EventArgs) Handles Buttonショートカットの保存フォルダ.Click
        エクスプローラで開く()
    End Sub

    Private Sub エクスプローラで開く()
        OpenFolder(ComboBox保存フォルダ.Text)
    End Sub

    Private Sub CheckBox起動後即実行_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox起動後即実行.CheckedChanged
        With Me.CheckBox起動後即実行
            If .Checked Then
                .ForeColor = Color.Red
            Else
                .ForeColor = Color.Gray
            End If
        End With
    End Sub

    Private Sub Button_bat作成_Click(sender As Object, e As EventArgs) Handles Button_bat作成.Click
        Dim filepath = GetFilePath(".bat")
        If filepath = "" Then Exit Sub
        ' The batch file holds a single line: the quoted executable path, a space, then the
        ' parameters.
        Dim fileContent As String = QstrQ(Application.ExecutablePath) & " " & Getパラメータ() & vbCrLf
        TextWrite(filepath, fileContent)
        エクスプローラで開く()
        Me.Close()
    End Sub

    Private Sub CheckBox終了時動作_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox終了時動作.CheckedChanged
        ComboBox終了時.Visible = CheckBox終了時動作.Checked
    End Sub

    Private Sub 親フォルダへButton_Click(sender As Object, e As EventArgs) Handles 親フォルダへButton.Click
        Dim folderPath = ComboBox保存フォルダ.Text
        ' Path.GetDirectoryName returns Nothing for a root such as "C:\", which clears the combo
        ' text.
        If folderPath <> "" Then ComboBox保存フォルダ.Text = Path.GetDirectoryName(folderPath)
    End Sub
End Class
