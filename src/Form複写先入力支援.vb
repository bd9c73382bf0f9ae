''' <summary>
''' A dialog for building a destination folder path: a base folder chosen in one combo plus a
''' relative subfolder picked from the trailing parts of 元フォルダ. 元フォルダ must be set before the form
''' loads, because Load splits it to fill the subfolder list. Base-combo behaviour (parent
''' navigation, drag-and-drop, dropdown) is handled by a Class_FolderCombo created in Load. Every
''' text change in either combo recombines the path, shows it, and marks whether that folder exists;
''' clicking the button creates it when it does not.
''' </summary>
Public Class Form複写先入力支援
    Inherits System.Windows.Forms.Form

    Private FC基本先 As Class_FolderCombo
    Public 元フォルダ As String

    Private Sub Form複写先入力支援_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FC基本先 = New Class_FolderCombo(ComboBox_バックアップ基本フォルダ, Me.先_親フォルダへButton, CheckBox先, Buttonバックアップ先)
        Formをマウス位置に配置(Me, ButtonOK)
        サブフォルダ設定()
        ButtonOK.Select()

    End Sub

    Private Sub サブフォルダ設定()
        With Me.ComboBoxサブフォルダ
            .Items.Clear()
            ' Both '\' and the platform separator are accepted; on Windows they are the same
            ' character.
            Dim パート() As String = 元フォルダ.Split("\"c, IO.Path.DirectorySeparatorChar)

            Dim サブフォルダ As String = ""
            ' Suffixes are built from the last segment upward, stopping before index 0 (the
            ' drive). For "C:\a\b" the items are "b" then "a\b", so the default pick is the
            ' deepest folder alone. A bare "C:" yields no items.
            For i = パート.Length - 1 To 1 Step -1
                Dim ディレクトリ名 As String = パート(i)
                If サブフォルダ = "" Then
                    サブフォルダ = ディレクトリ名
                Else
                    サブフォルダ = ディレクトリ名 & "\" & サブフォルダ
                End If
                .Items.Add(サブフォルダ)
            Next
            If (.Items.Count > 0) Then
                .SelectedIndex = 0
            End If
        End With
    End Sub
    Private Sub 先_親フォルダへButton_Click(sender As Object, e As EventArgs) Handles 先_親フォルダへButton.Click
        Me.FC基本先.親フォルダへButton_Click()
    End Sub

    Private Sub ComboBox_バックアップ基本フォルダ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_バックアップ基本フォルダ.SelectedIndexChanged
        Me.FC基本先.Folder_ComboBox_SelectedIndexChanged()
    End Sub

    Private Sub ComboBox_バックアップ基本フォルダ_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ComboBox_バックアップ基本フォルダ.DragDrop
        Me.FC基本先.DragDrop(e)
    End Sub

    Private Sub ComboBox_バックアップ基本フォルダ_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ComboBox_バックアップ基本フォルダ.DragEnter
        FolderDragEnterSub(e)
    End Sub

    Private Sub ComboBox_バックアップ基本フォルダ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_バックアップ基本フォルダ.TextChanged
        Path更新()

    End Sub
    Private Sub ComboBoxサブフォルダ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxサブフォルダ.TextChanged
        Path更新()
    End Sub
    ''' <summary>
    ''' On failure the error is beeped and the text box keeps its previous path.
    ''' </summary>
    Private Sub Path更新()
        Dim 転送先path As String
        Try
            転送先path = System.IO.Path.Combine(ComboBox_バックアップ基本フォルダ.Text, ComboBoxサブフォルダ.Text)
            転送先path = ボリューム名形式pathを通常pathに(転送先path)
            TextBox転送先フォルダパス.Text = 転送先path
            If System.IO.Directory.Exists(転送先path) Then
                TextBox転送先フォルダパス.ForeColor = Color.Black
                ' The button caption is the state read by ButtonOK_Click, so the "OK" string must
                ' match there.
                ButtonOK.Text = "OK"
            Else
                TextBox転送先フォルダパス.ForeColor = Color.Red
                ButtonOK.Text = "フォルダ作成"
            End If
        Catch ex As Exception
            BeepMsg(ex.Message, "Path更新失敗")
        End Try
    End Sub
    Private Sub フォルダ作成()
        ' The displayed text is used, so this is the path from the last successful Path更新.
        Dim path As String = TextBox転送先フォルダパス.Text
        Try
            If System.IO.Directory.Exists(path) = False Then
                ' Directory.CreateDirectoryメソッドは指定されたpathに
                ' すべてのディレクトリを含めて作ります。
                System.IO.Directory.CreateDirectory(path)
            End If
        Catch ex As Exception
            BeepMsg(ex.Message, "")
        End Try
    End Sub
    Private Sub ButtonOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        If ButtonOK.Text <> "OK" Then
            フォルダ作成()
        End If

    End Sub

    Private Sub ComboBox_バックアップ基本フォルダ_DropDown(sender As Object, e As EventArgs) Handles ComboBox_バックアップ基本フォルダ.DropDown
        Me.FC基本先.Folder_ComboBox_DropDown()
    End Sub

    Private Sub Buttonバックアップ先_Click(sender As Object, e As EventArgs) Handles Buttonバックアップ先.Click
        ' Opens the base folder only, not the combined path.
        OpenFolder(Me.ComboBox_バックアップ基本フォルダ.Text)
    End Sub
End Class
