''' <summary>
''' Lists the setting names from 設定2.GetNames, switches Form1 to the name the user picks, and offers
''' a menu to delete, copy, rename or replace settings. On Shown, if 設定起動.設定起動指令 is set, it splits a
''' pipe-separated name list, selects the first name, may run it at once, and opens the series
''' dialog when there are two or more names. A series run steps through 連続実行設定名, waits each time for
''' 実行中 to clear, and stops early on 中断指示. It keeps a companion set-selection form docked on its
''' left at the same height, keeps Form1 docked on its right, and saves the checkbox state in
''' My.Settings.
''' </summary>
Public Class Form設定リスト
    Public Form詳細設定 As Form詳細設定
    ''' <summary>
    ''' Names for a series run, filled by splitting the startup list on "|"; Form連続処理 receives this
    ''' same list object, so its edits are seen here.
    ''' </summary>
    Private 連続実行設定名 As New List(Of String)
    ''' <summary>
    ''' Move, Resize, close and placement check this flag before touching the companion form.
    ''' </summary>
    Public Form設定集合の選択isOpen As Boolean = False
    Private Form設定集合の選択 As Form設定集合の選択


    Private Sub Form設定リスト_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Panel1.Select()
        listup()
    End Sub

    Private Sub Form設定リスト_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If 設定起動.設定起動指令 Then
            連続実行設定名の設定()
            ' For example "A|B" gives two names: A is selected and, with G_即実行指令, started by 複写実行;
            ' then the series dialog opens.
            If 連続実行設定名.Count >= 1 Then
                Dim 設定名 As String = 連続実行設定名.Item(0)
                ListBox1.SelectedItem = 設定名
                Form1.設定変更(設定名)
                ' Pumps messages and pauses so the selection and setting change are processed
                ' before a run starts.
                Application.DoEvents()
                Threading.Thread.Sleep(100)
                If G_即実行指令 Then
                    ' A single name is a run of its own and ends with the end action; with more names
                    ' the series ends with it.
                    If 連続実行設定名.Count = 1 Then Form1.単独実行() Else Form1.複写実行()
                End If
            End If
            If 連続実行設定名.Count >= 2 Then
                Open連続処理()
            End If
        End If
        ' Setting Checked raises CheckedChanged, which opens the companion form, so restoring the
        ' saved state also reopens it.
        If My.Settings.設定集合表示 Then CheckBox設定集合.Checked = True
    End Sub

    '閉じられる時
    Private Sub Form設定リスト_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Resets Form1's flag and checkbox so Form1 sees the list as closed.
        Form1.Form設定リストisOpen = False
        Form1.CheckBox設定リスト.Checked = False
        My.Settings.設定集合表示 = CheckBox設定集合.Checked
    End Sub

    Sub listup()
        With ListBox1
            .Items.Clear()
            ' With the selection cleared first, a G_設定名 that is not among the new names leaves
            ' nothing selected.
            .SelectedItem = Nothing
            For Each s As String In 設定2.GetNames
                .Items.Add(s)
            Next
            .SelectedItem = G_設定名
        End With
        Text = 設定2.設定集合名() & " 設定リスト"
    End Sub
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Only changes made while the list has focus count; selections made by listup, Shown and
        ' the series run are ignored here.
        If Not ListBox1.Focused Then Exit Sub
        If 実行中 Then
            ' During a run the selection snaps back to the current setting.
            ListBox1.Text = G_設定名
        Else
            Form1.設定変更(ListBox1.Text)
        End If
    End Sub

    Private Sub Button設定保守_Click(sender As Object, e As EventArgs) Handles Button設定保守.Click
        設定メニュー()
    End Sub

    Public Sub 設定メニュー()
        'メニュー表示
        Dim pos As Point = Cursor.Position
        ContextMenuStrip1.Show(pos)
    End Sub
    Private Sub 設定削除()
        ' Does nothing when no name is selected.
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        Dim name As String = ListBox1.Text
        Dim msgBoxForm As New Form_MsgBox($"設定:{name} を削除します", "確認", MessageBoxButtons.OKCancel)
        Dim result = msgBoxForm.ShowDialog()
        If result = DialogResult.OK Then
            設定2.削除(name)
            Me.listup()
        End If

    End Sub

    Private Sub ToolStripMenuItem設定削除_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem設定削除.Click
        設定削除()
    End Sub


    Private Sub ToolStripMenuItem設定複写_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem設定複写.Click
        Form設定複写する()
    End Sub

    Private Sub Form設定複写する()
        Dim form As New Form設定登録()
        Formをマウス位置に配置(form, form.Button登録)
        form.複写モード = True
        form.ShowDialog()
        form.Dispose()
        ' Refreshes after the dialog closes because a copy may add a name.
        listup()
    End Sub

    Private Sub ToolStripMenuItem設定名変更_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem設定名変更.Click
        Dim form As New Form設定登録()
        Formをマウス位置に配置(form, form.Button登録)
        form.RenameMode = True
        form.ShowDialog()
        form.Dispose()
        listup()
    End Sub


    Private Sub ToolStripMenuItem全設定置換_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem全設定置換.Click
        Dim f = New Form設定置換()
        f.ShowDialog()
        ' Reapplies the selected setting so Form1 picks up replaced values.
        Form1.設定変更(ListBox1.Text)
    End Sub

    Private Sub ToolStripMenuItem設定集合_新規作成_Click(sender As Object, e As EventArgs)
        Dim f As New Form設定集合の新規作成()
        If f.ShowDialog = DialogResult.OK Then
            設定集合_呼び出し()
        End If
    End Sub

    Private Sub ToolStripMenuItem設定集合_呼び出し_Click(sender As Object, e As EventArgs)
        設定集合_呼び出し()
    End Sub
    Private Sub Button連続処理_Click(sender As Object, e As EventArgs) Handles Button連続処理.Click
        Open連続処理()
    End Sub
    Public Sub Open連続処理()
        Dim f As New Form連続処理()
        With f
            .連続実行設定名 = Me.連続実行設定名
            .Location = Me.Location
            .Height = Me.Height
            ' The series runs only when the dialog returns OK and at least one name remains.
            If .ShowDialog = DialogResult.OK Then
                If 連続実行設定名.Count > 0 Then
                    連続実行()
                End If
            End If
        End With
    End Sub

    Private Sub 連続実行()
        ' One 開始処理 before the loop and one 終了処理 after it bracket the whole series.
        Form1.開始処理(False)
        ' A copy that is still running, such as the first setting of a set launched with /RUN, ends
        ' before the series starts.
        Do While 実行中
            Application.DoEvents()
            Threading.Thread.Sleep(500)
        Loop
        With ListBox1
            For Each 設定名 In 連続実行設定名
                .SelectedItem = 設定名
                Form1.設定変更(設定名)
                Application.DoEvents()
                Threading.Thread.Sleep(300)
                Form1.複写実行()
                ' Polls every 500 ms; 中断指示 leaves the For loop, skipping the remaining names, but
                ' 終了処理 still runs.
                Do
                    Application.DoEvents()
                    Threading.Thread.Sleep(500)
                    If 中断指示 Then Exit For
                    If Not 実行中 Then Exit Do
                Loop
            Next
        End With
        Form1.終了処理()
    End Sub

    Private Sub 連続実行設定名の設定()
        ' For example "A|B|C" yields three names, in that order.
        Dim strs() As String = Split(設定起動.設定名リスト, "|")
        With 連続実行設定名
            .Clear()
            For Each s As String In strs
                .Add(s)
            Next
        End With
    End Sub

    Private Sub Form設定リスト_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' The Alt key opens Form1's menu; KeyUp marks it handled too.
            Case Keys.Menu
                Form1.メニュー()
                e.Handled = True
        End Select
    End Sub

    Private Sub Form設定リスト_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Menu
                e.Handled = True
        End Select
    End Sub

    Private Sub CheckBox設定集合_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox設定集合.CheckedChanged
        If CheckBox設定集合.Checked Then
            設定集合_呼び出し()
        Else
            設定集合_close()
        End If
    End Sub
    Private Sub 設定集合_呼び出し()
        ' Only one companion instance is created; when it is already open, it is just
        ' repositioned.
        If Not Form設定集合の選択isOpen Then
            Form設定集合の選択 = New Form設定集合の選択()
            Form設定集合の選択isOpen = True
            With Form設定集合の選択
                .Height = Me.Height
                ' As an owned form it stays above this form.
                .Owner = Me
                .form設定リスト = Me
                .Show()
            End With
        End If
        新Formを左横に配置(Me, Form設定集合の選択)
    End Sub
    Public Sub 設定集合_close()
        If Form設定集合の選択isOpen Then
            Form設定集合の選択.Close()
            Form設定集合の選択isOpen = False
        End If
    End Sub

    Private Sub Form設定リスト_Move(sender As Object, e As EventArgs) Handles Me.Move
        If Form設定集合の選択isOpen Then
            ' Skips repositioning while the companion itself is active, so the user can move it.
            If Form.ActiveForm IsNot Form設定集合の選択 Then 新Formを左横に配置(Me, Form設定集合の選択)
        End If

        ' Docks Form1 at this form's right edge unless Form1 is the active form.
        If Form.ActiveForm IsNot My.Forms.m_Form1 Then
            Form1.Left = Me.Left + Me.Width
            Form1.Top = Me.Top
        End If
    End Sub

    Private Sub Form設定リスト_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Form設定集合の選択isOpen Then
            Form設定集合の選択.Height = Me.Height
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' Copy, delete and rename act on the selected name, so they are hidden when nothing is
        ' selected.
        Dim IsSelect As Boolean = ListBox1.SelectedIndex >= 0
        ToolStripMenuItem設定複写.Visible = IsSelect
        ToolStripMenuItem設定削除.Visible = IsSelect
        ToolStripMenuItem設定名変更.Visible = IsSelect
    End Sub
End Class
