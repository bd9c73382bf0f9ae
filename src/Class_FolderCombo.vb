' Shows a folder path in a ComboBox either as a plain path or in a volume-label form, chosen by a
' checkbox, and fills its drop-down with the current folder and its visible subfolders or, when
' the text is empty, with the drives and three special folders. The owner forwards UI events
' (drop-down, selection change, parent and browse clicks, drag-drop, checkbox change) to the
' public methods. Text written to the box passes through Folder設定, which converts to the label
' form when the checkbox is checked, and getPath converts it back before any file-system call.
Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' FolderCombobox とそれに付随するボタン各種の動作
''' </summary>
Public Class Class_FolderCombo
    Dim FolderComboBox As ComboBox
    Dim 親button As Button
    Dim 参照button As Button
    Dim ボリューム名表現 As CheckBox
    Dim フォルダリンクbutton As Button

    ''' <summary>
    ''' 初期設定
    ''' </summary>
    Public Sub New(ByRef cb As ComboBox, ByRef 親b As Button, checkBox As CheckBox, フb As Button)
        親b.BringToFront()
        ' The parent button is placed flush against the combo box's right edge, one pixel inset
        ' top and bottom, so it looks attached to the box.
        FolderComboBox = cb
        親button = 親b
        フォルダリンクbutton = フb

        親b.Left = cb.Left + cb.Width
        親b.Top = cb.Top + 1
        親b.Height = cb.Height - 2
        ボリューム名表現 = checkBox
    End Sub

    ''' <summary>
    ''' FolderComboBox_SelectedIndexChanged
    ''' </summary>
    Public Sub Folder_ComboBox_SelectedIndexChanged()
        ' Only selections made while the box has focus are handled, so changes made from code do
        ' nothing here.
        If FolderComboBox.Focused = False Then Exit Sub
        Select Case FolderComboBox.SelectedIndex
            ' Index 0 is the current folder (or the empty drive-list entry), so choosing it does
            ' nothing. Other choices move the mouse to half the height in from the right edge: a
            ' 120x24 box gives y = 12 and the point (108, 12), over the drop-down arrow.
            Case Is > 0
                Dim y As Integer = FolderComboBox.Height * 0.5
                Dim カーソル As New System.Drawing.Point(
                    FolderComboBox.Width - y, y)

                マウスカーソル位置指定(FolderComboBox, カーソル)
        End Select
    End Sub
#Region "親/参照Button_click()"
    ''' <summary>
    ''' 親Buttonが押された時の処理
    ''' </summary>
    Public Sub 親フォルダへButton_Click()
        Dim path As String = getPath()
        Try
            ' Empty text means the drive list is shown, so "up" just opens it.
            Select Case path
                Case Is = ""
                    FolderComboBox.DroppedDown = True

                ' Desktop, Documents and Pictures are treated as top level: going up from them
                ' clears the text and opens the drive list instead of moving to their real parent.
                Case Is = path_デスクトップ, path_ピクチャ, path_ドキュメント
                    FolderComboBox.Text = ""
                    FolderComboBox.DroppedDown = True
                    Exit Sub
                Case Else
                    ' For a drive root such as C:\ this returns Nothing, which leaves the box
                    ' empty, the drive-list state.
                    path = System.IO.Path.GetDirectoryName(path)
                    Folder設定(path)
            End Select

        Catch ex As Exception
            ' Any failure, such as a malformed path, only beeps and leaves the text unchanged.
            Beep()
        End Try
    End Sub

    ''' <summary>
    ''' Every file-system use reads the path through here, so the label form never reaches the IO
    ''' calls.
    ''' </summary>
    Public Function getPath() As String
        Dim folderName As String = FolderComboBox.Text
        If ボリューム名表現.Checked Then folderName = ボリューム名形式pathを通常pathに(folderName)
        Return folderName
    End Function
    ''' <summary>
    ''' 参照Buttonが押された時の処理
    ''' </summary>
    Public Sub Folder参照Button_Click()
        Dim f As New FolderBrowserDialog
        With f
            ' The dialog opens at the current folder, and the result is shown through Folder設定 so
            ' it gets the current display form.
            .SelectedPath = getPath()
            If .ShowDialog() = DialogResult.OK Then
                Folder設定(.SelectedPath)
            End If
        End With
        f.Dispose()
    End Sub
#End Region
#Region "Dragdrop処理"
    ''' <summary>
    ''' FolderEditのDrag&DropのDragDrop処理①
    ''' </summary>
    ''' <remarks>全てのcontrolに行うこと</remarks>
    Public Sub DragDrop(e As DragEventArgs)
        Folder設定(DragDropGetPath(e))
    End Sub
#End Region
    ''' <summary>
    ''' SubFolderリストをFolderComboBoxへ
    ''' </summary>
    Public Sub Folder_ComboBox_DropDown()
        ' The list is rebuilt each time it opens, so it always follows the current text.
        Folderのリスト設定()
    End Sub

    ''' <summary>
    ''' SubFolderのリストをFolderComboBoxへ
    ''' </summary>
    Private Sub Folderのリスト設定()
        Dim path As String = getPath()
        Select Case path
            Case "" : Driveのリスト設定()
            Case Else
                Dim SubDirs() As String
                Try
                    ' Subfolders are read before the items are cleared, so a missing or unreadable
                    ' folder leaves the old list in place.
                    SubDirs = IO.Directory.GetDirectories(path)
                    With FolderComboBox
                        .Items.Clear()

                        ' The folder itself goes in as item 0, which is why a selection at index 0
                        ' is ignored.
                        If ボリューム名表現.Checked = True Then path = パス名をボリューム名形式に(path)
                        ' 親のParent
                        .Items.Add(path)
                        ' 下層のfolder
                        For Each f In SubDirs
                            If IsOkAttri(f) Then
                                If ボリューム名表現.Checked = True Then f = パス名をボリューム名形式に(f)
                                .Items.Add(f)
                            End If
                        Next
                    End With

                Catch ex As Exception

                End Try
        End Select
    End Sub


    ''' <summary>
    ''' FolderのPathを設定する
    ''' </summary>
    Public Sub Folder設定(folder As String)
        ' ボリューム名に変換
        If ボリューム名表現.Checked Then
            folder = パス名をボリューム名形式に(folder)
        End If
        FolderComboBox.Text = folder
    End Sub

    ''' <summary>
    ''' pathの表示条件属性の判断
    ''' 一覧表示する表示対象か判断
    ''' </summary>
    Private Function IsOkAttri(path As String) As Boolean
        ' ファイルの属性を取得する
        Dim attr As FileAttributes = File.GetAttributes(path)
        ' Tests the Hidden bit in the attribute mask, so hidden subfolders are left out of the
        ' list.
        If (attr And FileAttributes.Hidden) = FileAttributes.Hidden Then Return False ' 隠しファイル
        Return True
    End Function


    Private Sub Driveのリスト設定()
        With FolderComboBox
            .Items.Clear()
            ' The empty entry at index 0 lets a selection return to the drive-list state.
            .Items.Add("") ' デスクトップのParentは１びょうそく
            Try
                Dim drv() As String = IO.Directory.GetLogicalDrives()
                For Each f In drv
                    ' Drives that are not ready, such as an empty optical drive, fail this check
                    ' and are skipped.
                    If IO.Directory.Exists(f) Then
                        Dim d As New IO.DriveInfo(f)
                        Dim label As String
                        If ボリューム名表現.Checked = True Then
                            ' A drive D:\ labelled Data is listed as "[Data]:\" when checked, and
                            ' as "D:\" otherwise.
                            label = "[" & d.VolumeLabel & "]"
                        Else
                            label = Mid(f, 1, 1).ToUpper
                        End If
                        Dim s As String = label & ":\"
                        .Items.Add(s)
                    End If
                Next
                With FolderComboBox.Items
                    .Add(dpath(path_デスクトップ))
                    .Add(dpath(path_ドキュメント))
                    .Add(dpath(path_ピクチャ))
                End With
            Catch ex As Exception
                Beep()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' どらいぶめいひょうじへ変換
    ''' </summary>
    Private Function dpath(path As String) As String
        If ボリューム名表現.Checked Then
            Return パス名をボリューム名形式に(path)
        Else
            Return path
        End If
    End Function

    ''' <summary>
    ''' special folder
    ''' </summary>
    Private Function path_デスクトップ() As String
        Return Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
    End Function

    Private Function path_ドキュメント() As String
        Return Environment.GetFolderPath(Environment.SpecialFolder.Personal)
    End Function

    Private Function path_ピクチャ() As String
        Return Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
    End Function

    ''' <summary>
    ''' ドライブ表現設定
    ''' </summary>
    Public Sub ドライブ表現設定()
        Dim path As String
        path = FolderComboBox.Text
        ' Only a toggle made by the user is handled.
        If ボリューム名表現.Focused = False Then Exit Sub
        If ボリューム名表現.Checked = True Then
            ' If the text can't be shown in label form, the checkbox is unchecked again so it
            ' matches what the box shows.
            If 通常形式pathである(path) Then
                path = パス名をボリューム名形式に(path)
                If path <> "" Then
                    FolderComboBox.Text = path
                    Exit Sub
                End If
            End If
            ボリューム名表現.Checked = False
        Else
            ' An empty result leaves the text unchanged.
            path = ボリューム名形式pathを通常pathに(path)
            If path <> "" Then
                FolderComboBox.Text = path
            Else
                ' no acc
            End If
        End If
    End Sub
End Class
