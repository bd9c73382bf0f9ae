''' <summary>
''' A settings panel that mirrors copy-related globals (the G_ variables) in its controls. 設定反映
''' pushes the globals into the controls. Each control's change handler then writes its value back
''' to its global, updates the controls that depend on it and calls 設定変更した, which flags unsaved
''' changes only after Shown. The apply (適用), short-cut (短絡) and empty (空虚) copy modes uncheck one
''' another, so only one stays on. Form1 supplies the context menu, saving, the Alt-key menu and the
''' end-of-run action, and its open flag is cleared when this form closes.
''' </summary>
Public Class Form詳細設定
    ''' <summary>
    ''' Stays False through Load, so control events raised while 設定反映 fills the form are not treated
    ''' as edits; Shown sets it to True and nothing resets it.
    ''' </summary>
    Private 表示済み As Boolean = False

    Private Sub Form詳細設定_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        表示済み = True
    End Sub

    Private Sub Form詳細設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        設定反映()
        ' Uses the same menu instance as the main form rather than a copy.
        Me.ContextMenuStrip = Form1.ContextMenuStrip1
    End Sub

    Private Sub Form詳細設定_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Form1.Form詳細設定isOpen = False
        ' When the main form is closing, the 詳細設定表示 setting is left unchanged so the panel can
        ' reopen next time; closing only this panel clears it.
        If Form1.IsClosing = False Then My.Settings.詳細設定表示 = False
    End Sub

    ''' <summary>
    ''' Setting Checked or Text here raises the matching handlers, but only when the value differs
    ''' from the control's current one. Those handlers can uncheck another copy mode, so if several
    ''' mode globals are True, a later assignment can clear an earlier one. Any exception is
    ''' swallowed, leaving the remaining controls unset.
    ''' </summary>
    Public Sub 設定反映()
        Try

            CheckBox選抜.Checked = G_選抜する
            ComboBox対象指定.Text = G_対象指定文字列

            CheckBox除外.Checked = G_除外する

            CheckBox_削除指示.Checked = G_削除指示
            CheckBox削除種別.Checked = G_ごみ箱に削除したファイルを残さない

            CheckBox適用COPY.Checked = G_適用COPYする
            ComboBox適用サイズ.Text = G_適用サイズ

            CheckBox短絡COPY.Checked = G_短切COPYする
            ComboBox短切サイズ.Text = G_短切サイズ

            CheckBox進行状況ダイアログを表示しない.Checked = G_進行状況ダイアログを表示しない

            CheckBox空虚COPYする.Checked = G_空虚COPYする
            CheckBoxフォルダのみ.Checked = G_フォルダのみの空虚COPY

            除外するvisible()
            選抜するvisible()
            適用visible()

            ' Called directly because the delete-type and short-cut handlers that would recolor
            ' these buttons do not run when the value is unchanged.
            Button設定保存visible()
            Button終了時指定visible()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Buttonショートカット作成_Click(sender As Object, e As EventArgs) Handles Buttonショートカット作成.Click
        Dim form As New Form_ショートカット作成
        ' The dialog is placed below this form and owned by it.
        Call 新Formを下に配置(Me, form)
        Me.AddOwnedForm(form)
        form.設定集合の場合 = False
        ' Passes the parameter string built from the current state by Form1.
        form.パラメータ = Form1.パラメータ文字列作成()
        form.ShowDialog()
    End Sub

    Private Sub ButtonOK_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub CheckBox削除種別_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox削除種別.CheckedChanged
        G_ごみ箱に削除したファイルを残さない = CheckBox削除種別.Checked
        設定変更した()
    End Sub

    Private Sub CheckBox除外_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox除外.CheckedChanged
        G_除外する = CheckBox除外.Checked
        除外するvisible()
        設定変更した()
    End Sub

    Private Sub CheckBox選抜_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox選抜.CheckedChanged
        G_選抜する = CheckBox選抜.Checked
        選抜するvisible()
        設定変更した()
    End Sub

    Private Sub 選抜するvisible()
        ComboBox対象指定.Visible = G_選抜する
        Button複写対象の選択.Visible = G_選抜する
    End Sub

    Private Sub 除外するvisible()
        Button除外指定.Visible = G_除外する
    End Sub

    Private Sub Button_log_Click(sender As Object, e As EventArgs)
        Call OpenFolder(Logフォルダ())
    End Sub

    Private Sub Button除外指定_Click(sender As Object, e As EventArgs) Handles Button除外指定.Click
        Dim form As New Form除外設定
        Call Formをマウス位置に配置(form, form.Button閉じる)
        form.ShowDialog()
    End Sub

    Private Sub CheckBox_削除指示_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_削除指示.CheckedChanged

        G_削除指示 = CheckBox_削除指示.Checked
        ' Red warns that deletion is switched on.
        If G_削除指示 = True Then
            CheckBox_削除指示.ForeColor = Color.Red
        Else
            CheckBox_削除指示.ForeColor = Color.Black
        End If
        ' The delete-type choice only matters when deletion is on, so it is hidden otherwise.
        CheckBox削除種別.Visible = G_削除指示

        設定変更した()

    End Sub

    Private Sub ComboBox適用サイズ_TextChanged(sender As Object, e As EventArgs) Handles ComboBox適用サイズ.TextChanged
        ' The designer's text (10M) is set while the form is built, before Load shows the setting's
        ' own size; only text changed once the form is shown is stored.
        If 表示済み Then G_適用サイズ = ComboBox適用サイズ.Text
    End Sub

    Private Sub Button複写対象の選択_Click(sender As Object, e As EventArgs) Handles Button複写対象の選択.Click

        Dim Form = New Form対象リスト
        With Form
            .選抜指定文字列 = ComboBox対象指定.Text

            ' If the dialog is cancelled, the target string is left as it was.
            If .ShowDialog() <> DialogResult.OK Then Exit Sub

            ' Assigning Text raises TextChanged, which stores the new value in G_対象指定文字列.
            ComboBox対象指定.Text = .選抜指定文字列

        End With

    End Sub

    ''' <summary>
    ''' Fires on every keystroke, so the global always matches the box.
    ''' </summary>
    Private Sub ComboBox対象指定_TextChanged(sender As Object, e As EventArgs) Handles ComboBox対象指定.TextChanged

        G_対象指定文字列 = ComboBox対象指定.Text
        設定変更した()

    End Sub

    Private Sub CheckBox適用COPY_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox適用COPY.CheckedChanged

        G_適用COPYする = CheckBox適用COPY.Checked

        ' Unchecking the other modes runs their own handlers, which clear their globals and hide
        ' their controls.
        If G_適用COPYする Then
            CheckBox短絡COPY.Checked = False
            CheckBox空虚COPYする.Checked = False
        End If

        適用visible()

        設定変更した()
    End Sub

    Private Sub 適用visible()
        ComboBox適用サイズ.Visible = G_適用COPYする
        Label適用.Visible = G_適用COPYする
    End Sub

    Private Sub Label適用_Click(sender As Object, e As EventArgs) Handles Label適用.Click
        Call Help("")
    End Sub

    Private Sub CheckBox短絡COPY_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox短絡COPY.CheckedChanged

        G_短切COPYする = CheckBox短絡COPY.Checked

        ' Short-cut copy also turns off the delete instruction, and that box's handler hides the
        ' delete-type choice.
        If G_短切COPYする Then
            CheckBox適用COPY.Checked = False
            CheckBox空虚COPYする.Checked = False
            CheckBox_削除指示.Checked = False
        End If

        ComboBox短切サイズ.Visible = G_短切COPYする
        Label短切byte.Visible = G_短切COPYする

        If G_短切COPYする Then
            CheckBox短絡COPY.ForeColor = Color.Red
        Else
            ' Silver shows the mode is off; red shows it is on.
            CheckBox短絡COPY.ForeColor = Color.Silver
        End If

        設定変更した()
    End Sub

    Private Sub ComboBox短切サイズ_TextChanged(sender As Object, e As EventArgs) Handles ComboBox短切サイズ.TextChanged
        ' Unlike the apply size, this edit also marks the settings as changed.
        If 表示済み Then G_短切サイズ = ComboBox短切サイズ.Text
        設定変更した()
    End Sub

    Private Sub CheckBox空虚COPYする_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox空虚COPYする.CheckedChanged

        G_空虚COPYする = CheckBox空虚COPYする.Checked

        If G_空虚COPYする Then
            CheckBox適用COPY.Checked = False
            CheckBox短絡COPY.Checked = False
            CheckBox_削除指示.Checked = False
        End If

        ' The folders-only option applies only to empty copy.
        CheckBoxフォルダのみ.Visible = G_空虚COPYする

        If G_空虚COPYする Then
            CheckBox空虚COPYする.ForeColor = Color.Red
        Else
            CheckBox空虚COPYする.ForeColor = Color.Silver
        End If

        設定変更した()

    End Sub

    ''' <summary>
    ''' Nothing counts as a change before Shown (under Mono CanFocus is already True during Load), nor
    ''' while the form is hidden or disabled. Assignments made by 設定反映 during Load then update the
    ''' globals without setting G_設定変更した.
    ''' </summary>
    Private Sub 設定変更した()
        If 表示済み AndAlso Me.CanFocus Then
            G_設定変更した = True
            Button設定保存visible()
        End If
    End Sub

    Private Sub Button設定保存_Click(sender As Object, e As EventArgs) Handles Button設定保存.Click
        Call Form1.設定保存()
    End Sub

    Public Sub Button設定保存visible()

        If G_設定変更した Then
            Button設定保存.ForeColor = Color.Black
        Else
            Button設定保存.ForeColor = Color.Gray
        End If

    End Sub

    ''' <summary>
    ''' Only the copy-mode, filter and delete checkboxes are toggled. The delete-type, folders-only,
    ''' size and target boxes and the buttons keep their state.
    ''' </summary>
    Public Sub 入力可能設定(使用許可 As Boolean)
        CheckBox適用COPY.Enabled = 使用許可
        CheckBox短絡COPY.Enabled = 使用許可

        CheckBox選抜.Enabled = 使用許可
        CheckBox除外.Enabled = 使用許可
        CheckBox_削除指示.Enabled = 使用許可

        CheckBox空虚COPYする.Enabled = 使用許可

    End Sub

    Private Sub CheckBox進行状況ダイアログを表示しない_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox進行状況ダイアログを表示しない.CheckedChanged
        ' This handler does not call 設定変更した, so toggling this box alone does not turn the save
        ' button black.
        G_進行状況ダイアログを表示しない = CheckBox進行状況ダイアログを表示しない.Checked
    End Sub

    Private Sub Form詳細設定_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' Keys.Menu is the Alt key. Pressing it opens Form1's menu, and the release is marked
            ' handled in KeyUp as well.
            Case Keys.Menu
                Call Form1.メニュー()
                e.Handled = True
        End Select
    End Sub

    Private Sub Form詳細設定_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Menu
                e.Handled = True
        End Select
    End Sub

    Private Sub Button終了時指定_Click(sender As Object, e As EventArgs) Handles Button終了時指定.Click

        Call Form1.終了時指定()
        ' Form1.終了時指定 may change G_終了動作種別, so the button is recolored afterwards.
        Button終了時指定visible()

    End Sub

    Private Sub Button終了時指定visible()

        Dim color As Color
        ' Green means close, blue means standby or hibernate, red means shutdown, and any other
        ' value is black.
        Select Case G_終了動作種別
            Case C_終了動作_閉じる
                color = Color.Green
            Case C_終了動作_スタンバイ, C_終了動作_休止
                color = Color.Blue
            Case C_終了動作_シャットダウン
                color = Color.Red
            Case Else
                color = Color.Black
        End Select

        Button終了時指定.ForeColor = color

    End Sub

    Private Sub CheckBoxフォルダのみ_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxフォルダのみ.CheckedChanged
        ' Stored even while hidden; it takes effect together with G_空虚COPYする.
        G_フォルダのみの空虚COPY = CheckBoxフォルダのみ.Checked
        設定変更した()
    End Sub

    Private Sub PictureBox_Help_Click(sender As Object, e As EventArgs) Handles PictureBox_Help.Click
        Help("doc\details")
    End Sub
End Class
