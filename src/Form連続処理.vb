''' <summary>
''' A dialog that lets the user tick saved settings, either to run them one after another or to
''' build shortcut parameters for them. On load it fills the checked list from 設定2.GetNames. It
''' pre-ticks the names already in 連続実行設定名 when 設定起動.設定起動指令 is set, and otherwise ticks nothing, and
''' then it ticks the current setting G_設定名. Form1's copy button is hidden while the dialog is open
''' and shown again when it closes. Running stores the ticked names in the public 連続実行設定名 list and
''' closes the form.
''' </summary>
Public Class Form連続処理

#Region "初期設定"

    ''' <summary>
    ''' Must be assigned before Load or a run, since Contains and Clear are called on it here.
    ''' </summary>
    Public 連続実行設定名 As List(Of String)

    Private Sub Form連続処理_Load(sender As Object, e As EventArgs) _
                 Handles MyBase.Load

        ''設定一覧リストの作成　起動時実行が指定されているものはCheckを入れる
        If 設定起動.設定起動指令 Then

            ListUp設定起動指令の時()

        Else

            ListUpAll(False)
        End If

        Form1.Button複写実行.Visible = False
        ' If G_設定名 is not in the list, SelectedIndex stays -1 and nothing extra is ticked. A
        ' successful selection raises SelectedIndexChanged, which loads that setting into Form1.
        CheckedListBox1.SelectedItem = G_設定名
        Dim Index = CheckedListBox1.SelectedIndex
        If Index >= 0 Then
            CheckedListBox1.SetItemChecked(Index, True)
        End If
    End Sub

    Private Sub Form連続処理_FormClosed(sender As Object, e As FormClosedEventArgs) _
        Handles Me.FormClosed

        Form1.Button複写実行.Visible = True

    End Sub

#End Region

#Region "ListUp"
    '全ての設定について
    Private Sub ListUpAll(一括flag As Boolean)

        Dim list = 設定2.GetNames
        With CheckedListBox1
            .Items.Clear()
            For Each itm In list
                ' Every item gets the same check state, either all ticked or all clear.
                .Items.Add(itm, 一括flag)
            Next
        End With
    End Sub
    '設定起動指令の時の処理
    Private Sub ListUp設定起動指令の時()
        Dim list = 設定2.GetNames
        With CheckedListBox1
            .Items.Clear()

            For Each itm In list
                Dim flag = 連続実行設定名.Contains(itm)

                .Items.Add(itm, flag)
            Next
        End With
    End Sub

#End Region

#Region "連続実行処理"


    Private Sub Button連続実行_Click(sender As Object, e As EventArgs) _
                 Handles Button連続実行.Click

        連続実行()


    End Sub
    Private Sub 連続実行()
        連続実行設定名の取得()
        Me.Close()

    End Sub

    Private Sub 連続実行設定名の取得()
        連続実行設定名.Clear()
        With CheckedListBox1
            ' CheckedItems follows list order, so the run order is the list order, not the order
            ' in which items were ticked.
            For Index = 0 To .CheckedItems.Count - 1
                Dim s1 = CStr(.CheckedItems(Index))
                連続実行設定名.Add(s1)
            Next
        End With
    End Sub
    Private Sub CheckedListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) _
            Handles CheckedListBox1.SelectedIndexChanged

        ' While a copy runs (a set launched with /RUN opens this dialog during its first copy), its
        ' setting stays loaded, as in the settings list.
        If 実行中 Then Exit Sub
        Dim s1 = CStr(CheckedListBox1.SelectedItem)
        Form1.設定変更(s1)

    End Sub
#End Region

#Region "CheckAll"
    Private Sub CheckBox全選択_CheckedChanged(sender As Object, e As EventArgs) _
         Handles CheckBox全選択.CheckedChanged

        ' Rebuilding the list discards any individual ticks and the current selection.
        ListUpAll(CheckBox全選択.Checked)

    End Sub

#End Region

#Region "ショートカット"
    Private Sub Buttonショートカットの作成_Click(sender As Object, e As EventArgs) Handles Buttonショートカットの作成.Click
        ショートカットの作成()
    End Sub
    Private Sub ショートカットの作成()
        ショートカットパラメータ作成()

        Dim form = New Form_ショートカット作成()
        新Formを下に配置(Me, form)
        Me.AddOwnedForm(form)
        form.設定集合の場合 = True
        ' The parameters come from whatever is ticked at this moment.
        form.パラメータ = ショートカットパラメータ作成()
        form.ShowDialog()
        form.Dispose()
    End Sub

    Private Function ショートカットパラメータ作成() As String

        ' Quoted settings path, a space, then the "|"-joined names, always in quotes so that the
        ' command line does not read "|" as a pipe.
        Return QstrQ(設定2.設定filePath) & " " _
               & """" & 連続実行設定名のパラメータ() & """"
    End Function

    Private Function 連続実行設定名のパラメータ() As String
        連続実行設定名の取得()
        Dim sb As New Text.StringBuilder
        For Each itm In 連続実行設定名
            sb.Append("|" & itm)
        Next
        ' Mid drops the leading "|". For example, A and B give "|A|B", which becomes "A|B", and no
        ' ticks give an empty string.
        Return Mid(sb.ToString, 2)

    End Function
    ''起動時に呼ばれる　設定チェックの形だけを追加
    Public Sub SetCheckショートカット起動時(パラメータ As String)

        Dim ary = Split(設定起動.設定名リスト, "|")
        For Each itm In ary

        Next
    End Sub

#End Region

#Region "contextMenu"

    Private Sub ToolStripMenuItem全選択_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem全選択.Click
        ' Flipping the checkbox raises CheckedChanged, which re-lists everything as ticked or
        ' clear.
        CheckBox全選択.Checked = Not CheckBox全選択.Checked
    End Sub


    Private Sub ToolStripMenuItem連続実行_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem連続実行.Click
        連続実行()
    End Sub

    Private Sub ToolStripMenuItemショートカット作成_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemショートカット作成.Click
        ショートカットの作成()
    End Sub

    Private Sub ToolStripMenuItem閉じる_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem閉じる.Click
        Me.Close()
    End Sub
#End Region

End Class
