' Builds a checklist of the top-level subfolders and files in the source folder so the user can
' pick which ones to select, and converts between that checklist and a "|"-separated selection
' string. On load, リストアップ parses 選抜指定文字列 into 選抜辞書 and checks every listed entry whose relative
' path is in it, so the string must be set before the form loads. Entries containing "*" are
' expanded against the folder's top level first. On OK, the checked items are joined back into
' 選抜指定文字列, where "*" stands for none or all checked.
Option Explicit On
Imports System.IO
Imports System.Text
Imports FitCopy.Module1

Public Class Form対象リスト
    Public 選抜指定文字列 As String
    ''' <summary>
    ''' ファイル選抜の為の辞書です。workの名前
    ''' </summary>
    Dim 選抜辞書 As New List(Of String)
    Dim 元フォルダ As String

    Private Sub Form対象リスト_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        元フォルダ = ボリューム名形式pathを通常pathに(G_元フォルダ)
        リストアップ()
    End Sub

    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        チェック状態から選抜指定文字列()

    End Sub
    ''' <summary>
    ''' arg 元フォルダ
    ''' </summary>
    Public Sub リストアップ()

        Cursor.Current = Cursors.WaitCursor
        CheckedListBox1.Items.Clear()
        ' A missing folder leaves the list empty.
        If Not Directory.Exists(元フォルダ) Then Exit Sub
        Dim work相対管理 As New 相対管理(元フォルダ)
        StringTo選抜辞書(選抜指定文字列)
        Dim dirs() As String = Directory.GetDirectories(元フォルダ)
        Dim files() As String

        For Each dir As String In dirs
            ' Entries rejected by ファイル属性調査 are neither listed nor checked.
            If Not ファイル属性調査(dir) Then Continue For
            Dim 相対path As String = work相対管理.Get相対path(dir)
            Dim checkflg As Boolean = 選抜辞書.Contains(相対path)
            CheckedListBox1.Items.Add(相対path, checkflg)
        Next
        files = Directory.GetFiles(元フォルダ)
        For Each file As String In files
            If Not ファイル属性調査(file) Then Continue For
            Dim 相対path As String = work相対管理.Get相対path(file)
            Dim checkflg As Boolean = 選抜辞書.Contains(相対path)
            ' The leading space marks file entries in the list; チェック状態から選抜指定文字列 trims it off
            ' again.
            CheckedListBox1.Items.Add(" " & 相対path, checkflg)
        Next
        ' Top-level relative paths never contain "\", so deeper entries from the selection string
        ' are added here, checked, so they survive the round trip back into the string.
        For Each item As String In 選抜辞書
            If item.Contains("\") Then
                CheckedListBox1.Items.Add(item, True)
            End If
        Next
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' １行を選抜辞書に設定します。
    ''' </summary>
    ''' <param name="s">
    ''' "|"区切りの登録名指定データです。
    ''' "*"は中断信号で*一文字だけです。
    ''' </param>
    Private Sub StringTo選抜辞書(s As String)
        選抜辞書.Clear()
        ' "*" leaves 選抜辞書 empty, so nothing gets pre-checked.
        If s = "*" Then Exit Sub
        Dim darr() As String = Split(s, "|")
        For Each item As String In darr
            ' A wildcard item is replaced by the names that match it, and the pattern itself is
            ' not stored.
            If item.Contains("*") Then
                選抜登録パタン有(item)
            Else
                選抜辞書.Add(item)
            End If
        Next
    End Sub
    Private Sub 選抜登録パタン有(パタン As String)
        Dim dirs() As String = IO.Directory.GetDirectories(元フォルダ, パタン)
        Dim files() As String

        For Each dir As String In dirs
            選抜辞書.Add(IO.Path.GetFileName(dir))
        Next
        files = Directory.GetFiles(元フォルダ, パタン)
        For Each file As String In files
            選抜辞書.Add(IO.Path.GetFileName(file))
        Next
    End Sub
    Private Sub チェック状態から選抜指定文字列()
        Dim check As CheckedListBox.CheckedItemCollection = CheckedListBox1.CheckedItems
        ' Both none and all checked produce "*", the same value StringTo選抜辞書 treats as an empty
        ' selection.
        If check.Count = 0 Or check.Count = CheckedListBox1.Items.Count Then
            選抜指定文字列 = "*"
        Else
            Dim sb As New StringBuilder
            For i As Integer = 0 To check.Count - 1
                sb.Append("|" & check.Item(i).trim())
            Next
            選抜指定文字列 = Mid(sb.ToString, 2)
        End If
    End Sub

    Private Sub CheckBox全選択_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox全選択.CheckedChanged
        CheckAll(CheckBox全選択.Checked)
    End Sub
    Private Sub CheckAll(flg As Boolean)
        With CheckedListBox1
            For i As Integer = 0 To .Items.Count - 1
                .SetItemChecked(i, flg)
            Next
        End With
    End Sub
    Public Class 相対管理
        Private MidPoint As Integer
        Public Sub New(基本フォルダ As String)
            ' Mid is 1-based and skips the separator. Base "C:\a" (length 4) gives 6, and
            ' Mid("C:\a\b.txt", 6) returns "b.txt". Base "C:\a\" (length 5) also gives 6.
            If Microsoft.VisualBasic.Right(基本フォルダ, 1) = "\" Then
                MidPoint = 基本フォルダ.Length + 1
            Else
                MidPoint = 基本フォルダ.Length + 2
            End If
        End Sub
        ''' <param name="path">
        ''' フルpathを想定します。
        ''' </param>
        Public Function Get相対path(path As String) As String
            Return Mid(path, MidPoint)
        End Function

    End Class

End Class
