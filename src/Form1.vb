' Main window of a folder-copy tool: the source and destination combo boxes are each driven by a
' Class_FolderCombo helper, and their text is mirrored into the global settings G_元フォルダ and
' G_先フォルダ. At load it reads either individual command-line switches or a settings-set file, and
' Form1_Shown then opens the settings list and detail windows as owned side windows. A copy goes
' 単独実行 → 開始処理 (input locked) → 複写実行 (BackgroundWorker1 started); ProgressChanged routes the
' worker's messages by kind code, and RunWorkerCompleted writes the log and, for a single run,
' calls 終了処理, which may close, sleep, hibernate or shut down. Each folder pair has a log text file
' named after both folders, re-read whenever the settings change. A timer keeps rechecking any
' folder found missing until it exists.
Imports System.ComponentModel
Imports System.IO

Public Class Form1
	''' <summary>
	''' Set True here when the window opens and never reset in this class; every call on the stored
	''' form is guarded by these flags.
	''' </summary>
	Public Form設定リストisOpen As Boolean = False
	Public Form詳細設定isOpen As Boolean = False
	Private FC元 As Class_FolderCombo
	Private FC先 As Class_FolderCombo

	''' <summary>
	''' Stored by 開始処理; when False, RunWorkerCompleted does not call 終了処理, so the input stays locked
	''' until 終了処理 is called from outside.
	''' </summary>
	Private 単独設定実行 As Boolean
	Public IsClosing As Boolean = False
	Private Form詳細設定 As Form詳細設定
	Private Form設定リスト As Form設定リスト

	''' <summary>
	''' Raised when a folder is found missing; Timerフォルダ存在確認 rechecks while either flag is True and
	''' stops once both are False.
	''' </summary>
	Private 先フォルダの検査すべし As Boolean = False
	Private 元フォルダの検査すべし As Boolean = False
	''' <summary>
	''' Becomes True in Form1_Shown; the checkbox handlers ignore changes made before then.
	''' </summary>
	Private 表示済み As Boolean = False

#Region "Form関連"
	Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		' A zero width is treated as no saved size, so the designer size is kept.
		If My.Settings.widowSize.Width <> 0 Then
			Size = My.Settings.widowSize
		End If
		G_進行状況ダイアログを表示しない = My.Settings.進行状況ダイアログを表示しない

		FC元 = New Class_FolderCombo(ComboBox_元フォルダ, 元_親フォルダへButton, CheckBox元, Button元フォルダ)
		FC先 = New Class_FolderCombo(ComboBox_先フォルダ, 先_親フォルダへButton, CheckBox先, Button先フォルダ)

		実行中 = False
		G_設定名 = ""

		If My.Application.CommandLineArgs.Count > 0 Then
			コマンドラインで起動時()
			' Under command-line start, the form is placed by the mouse over the copy button.
			Formをマウス位置に配置(Me, Button複写実行)
		Else
			CheckBox設定リスト.Checked = True
		End If

		' Only when no set file was loaded from the command line is the default set loaded from
		' the settings folder.
		If 設定2.設定filePath = "" Then
			Dim w = Path.Combine(設定フォルダpath(), My.Settings.既定設定集合名 & C_設定集合の拡張子)
			If File.Exists(w) Then
				設定2.load(w)
			End If
		End If

		設定変更反映()
	End Sub

	Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
		表示済み = True
		If My.Settings.詳細設定表示 Then
			Call 詳細設定表示()
		End If
		' 設定起動指令 is raised only by a set-file launch; that path opens the list and does not act on
		' /RUN here.
		If 設定起動.設定起動指令 Then
			Call 設定リスト表示()
		Else
			If CheckBox設定リスト.Checked Then
				設定リスト表示()
			End If
			Me.Focus()
			If G_即実行指令 Then
				単独実行()
			End If
			My.Application.DoEvents()
		End If
	End Sub

	Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
		' Settings are written only when the size really changed; 設定2.save runs on every close.
		If Size <> My.Settings.widowSize Then
			My.Settings.widowSize = Size
		End If
		設定2.save()
	End Sub

	Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
		' While a copy runs, Yes only raises 中断指示 and lets the close go on; No cancels it.
		' IsClosing is set only when nothing is running.
		If 実行中 Then
			Dim form As New Form_MsgBox("実行中です中止しますか", "終了確認", MessageBoxButtons.YesNo)
			If form.ShowDialog = DialogResult.Yes Then
				中断指示 = True
			Else
				e.Cancel = True
			End If
		Else
			IsClosing = True
		End If
	End Sub

	Public Sub コマンドラインで起動時()
		Dim firstPath As String = My.Application.CommandLineArgs(0)
		' GetExtension includes the leading dot and is lower-cased, so the constant must match in
		' that form for a set file to be recognised.
		If Path.GetExtension(firstPath).ToLower = C_設定集合の拡張子 Then
			Call 設定集合の指定による起動時()
		Else
			Call 個別パラメータ指定による起動時()
		End If
	End Sub

	Private Sub 個別パラメータ指定による起動時()
		G_設定名 = ""
		Dim i = 0
		For Each str As String In My.Application.CommandLineArgs
			' Arguments starting with "/" are switches and the rest are positional: the first is
			' the source, the second the destination, and any more are counted but ignored. /E,
			' /RUN and /PD match no case here and are read by 起動時終了時等指令解釈 instead.
			If Mid(str, 1, 1) = "/" Then
				Dim s = Mid(str, 2)
				Select Case s.ToUpper
					' Whole-word switches are matched before the single-letter dispatch below.
					Case "PURG"
						G_削除指示 = True
					Case "PURGE"
						G_削除指示 = True
						G_ごみ箱に削除したファイルを残さない = True
					Case Else
						Select Case Mid(s, 1, 1).ToUpper
							Case "S"
								G_選抜する = True
								' Surrounding quotes are stripped, e.g. /S"*.txt" gives *.txt; the
								' /X text is passed raw to 除外指定.
								G_対象指定文字列 = Q除去Q(Mid(s, 2))
							Case "X"
								G_除外する = True
								G_除外指定文字列 = Mid(s, 2)
								除外指定.From指定文字列(G_除外指定文字列)
							Case "T"
								G_適用COPYする = True
								' The whole rest of the switch is the size, e.g. "/T10M" gives "10M".
								G_適用サイズ = Mid(s, 2)
							Case "K"
								G_短切COPYする = True
								G_短切サイズ = Mid(s, 2)
						End Select
				End Select
			Else
				Select Case i
					Case 0
						G_元フォルダ = str
					Case 1
						G_先フォルダ = str
				End Select
				i += 1
			End If
		Next

		起動時終了時等指令解釈()
		If Not G_即実行指令 Then
			Call ReadLog()
		End If

	End Sub

	''' <summary>
	''' Builds the command line that 個別パラメータ指定による起動時 reads back: quoted source, quoted destination,
	''' then switches in the order PURG/PURGE, T, K, S, X. /E, /RUN and /PD are not emitted. For
	''' example, purge without recycle and size 10M gives the two paths followed by " /PURGE /T10M".
	''' </summary>
	Public Function パラメータ文字列作成() As String
		Dim ret As String = ""
		If G_削除指示 Then
			ret = " /PURG"
			If G_ごみ箱に削除したファイルを残さない Then
				ret &= "E"
			End If
		End If
		If G_適用COPYする Then
			ret &= " /T" & G_適用サイズ
		End If
		If G_短切COPYする Then
			ret &= " /K" & G_短切サイズ
		End If
		If G_選抜する Then
			ret &= " /S" & QstrQ(G_対象指定文字列)
		End If
		If G_除外する Then
			ret &= " /X" & 除外指定.To指定文字列()
		End If
		Return QstrQ(G_元フォルダ) & " " & QstrQ(G_先フォルダ) & ret
	End Function

	Private Function Q除去Q(s) As String
		' Quotes are removed only when both ends have one, e.g. "a b" in quotes gives a b;
		' anything else comes back unchanged.
		If Strings.Left(s, 1) = """" AndAlso Strings.Right(s, 1) = """" Then
			Return Mid(s, 2, s.length - 2)
		Else
			Return s
		End If
	End Function

	Private Sub 起動時終了時等指令解釈()
		For Each str As String In My.Application.CommandLineArgs
			If Mid(str, 1, 1) = "/" Then
				Dim s = Mid(str, 2)
				' The E test uses the raw character, so only upper-case /E matches, and the end
				' action is the single character after E; RUN and PD are compared
				' case-insensitively.
				Select Case Mid(str, 2, 1)
					Case "E"
						G_終了動作種別 = Mid(s, 2, 1)
						終了時表記()
					Case Else
						Select Case s.ToUpper
							Case "RUN"
								G_即実行指令 = True
							Case "PD"
								G_進行状況ダイアログを表示しない = True
								My.Settings.進行状況ダイアログを表示しない = True
						End Select
				End Select
			End If
		Next
	End Sub

	Private Sub 設定集合の指定による起動時()
		起動時終了時等指令解釈()
		Dim fn As String = ""
		With My.Application.CommandLineArgs
			' The first argument is the set file and an optional second one is the list of setting
			' names.
			fn = .Item(0)
			If .Count >= 2 Then
				設定起動.設定名リスト = .Item(1)
			End If
		End With
		' With a missing file this returns without raising 設定起動指令, so Form1_Shown takes the normal
		' path and Form1_Load then falls back to the default set.
		If Not File.Exists(fn) Then
			Return
		End If
		設定2.load(fn)
		CheckBox設定リスト.Checked = True
		設定起動.設定起動指令 = True
	End Sub

	Public Sub 設定変更(設定名 As String)
		設定2.G取得(設定名)
		設定変更反映()
	End Sub

	Private Sub 設定変更反映()
		' Setting the combo texts fires their TextChanged handlers, which mark the settings as
		' changed; that is why G_設定変更した is cleared only after all controls are filled.
		TextBox_設定名.Text = G_設定名

		CheckBox反映(G_元フォルダ, CheckBox元)
		CheckBox反映(G_先フォルダ, CheckBox先)

		ComboBox_元フォルダ.Text = G_元フォルダ
		ComboBox_先フォルダ.Text = G_先フォルダ

		If Form詳細設定isOpen Then
			Form詳細設定.設定反映()
		End If
		ReadLog()
		TextBox_Time.Visible = True
		G_設定変更した = False
		Call Button設定保存Visible()
	End Sub

	Private Sub CheckBox反映(path As String, cbox As CheckBox)
		' Checked only when the path is non-empty and 通常形式pathである rejects it.
		If 通常形式pathである(path) OrElse path = "" Then
			cbox.Checked = False
		Else
			cbox.Checked = True
		End If
	End Sub

#Region "ボタン表示"
	Public Sub VisibleSet(flg As Boolean)
		' True is the idle state (copy button shown); False shows the abort button and the
		' current-file box.
		Button複写実行.Visible = flg
		Button中断.Visible = Not flg
		TextBox_実行中file.Visible = Not flg
	End Sub
#End Region

#Region "終了時表記"
	Public Sub 終了時指定()
		Dim form As New Form終了時()
		With form
			.ShowDialog()
		End With
		終了時表記()
	End Sub

	Private Sub 終了時表記()
		Dim ss = ""
		' Shows the end action in the title; any unknown kind restores the plain description.
		Select Case G_終了動作種別
			Case C_終了動作_閉じる
				ss = "閉じる"
			Case C_終了動作_スタンバイ
				ss = "スタンバイ"
			Case C_終了動作_休止
				ss = "休止"
			Case C_終了動作_シャットダウン
				ss = "シャットダウン"
			Case Else
				Me.Text = My.Application.Info.Description
				Return
		End Select
		Me.Text = My.Application.Info.Description & " (終了時=" & ss & ")"
	End Sub
#End Region

	Public Sub 設定保存()
		Dim form As New Form設定登録()
		' 複写モード False is set before the modal dialog, and the list is refreshed after it closes.
		Formをマウス位置に配置(form, form.Button登録)
		form.複写モード = False
		form.ShowDialog()
		Form設定リストrefresh()
	End Sub
#End Region


#Region "詳細設定"
	Private Sub 詳細設定表示()
		If Not Form詳細設定isOpen Then
			Form詳細設定isOpen = True
			Form詳細設定 = New Form詳細設定()
			' Owned, so it stays above this form and goes with it when it minimises or closes.
			Me.AddOwnedForm(Form詳細設定)
			新Formを右横に配置(Me, Form詳細設定)
			Form詳細設定.Show()
		Else
			Form詳細設定.Focus()
		End If
	End Sub

	Private Sub 詳細設定閉じる()
		If Form詳細設定isOpen Then
			Form詳細設定.Close()
		End If
	End Sub

	Public Sub Button設定保存Visible()
		If Form詳細設定isOpen Then
			Form詳細設定.Button設定保存visible()
		End If
	End Sub
#End Region

#Region "設定リスト"
	Private Sub 設定リスト表示()
		If Not Form設定リストisOpen Then
			Form設定リストisOpen = True
			Form設定リスト = New Form設定リスト()
			AddOwnedForm(Form設定リスト)
			' The list takes this form's height and is placed to its left; this form is then moved
			' to the right of the list. When already open, nothing happens, unlike the detail
			' window, which is refocused.
			Form設定リスト.Height = Me.Height
			新Formを左横に配置(Me, Form設定リスト)
			Form設定リスト.Show()
			新Formを右横に配置(Form設定リスト, Me)
		End If
	End Sub

	Private Sub 設定リスト閉じる()
		If Form設定リストisOpen Then
			Form設定リスト.Close()
		End If
	End Sub

	Public Sub Form設定リストrefresh()
		If Form設定リストisOpen Then
			Form設定リスト.listup()
		End If
	End Sub
#End Region

#Region "Log"
	''' <summary>
	''' Any failure while writing the log is signalled only by a beep.
	''' </summary>
	Public Sub LogOut()
		Try
			Dim w = GetLogPath
			TextWrite(w, TextBox_Log.Text)
		Catch ex As Exception
			Beep()
		End Try
	End Sub

	Public Sub ReadLog()
		Dim w = GetLogPath
		' An empty source gives an empty path, which File.Exists reports as missing, so both boxes
		' are cleared.
		If Not File.Exists(w) Then
			TextBox_Log.Text = ""
			TextBox_Time.Text = ""
		Else
			TextBox_Log.Text = TextRead(w)
			' The log's age is shown in days when at least one day old, otherwise in hours with
			' minutes added as a fraction (2 h 30 min gives 2.5 before formatting), or in minutes
			' under an hour.
			Dim timespan = Now - File.GetLastWriteTime(w)
			Select Case timespan.Days
				Case 0
					If timespan.Hours > 0 Then
						TextBox_Time.Text = (timespan.Hours + timespan.Minutes / 60).ToString(0) & "時間前"
					Else
						TextBox_Time.Text = timespan.Minutes & "分前"
					End If
				Case Else
					TextBox_Time.Text = timespan.Days & "日前"
			End Select
		End If
	End Sub

	Private Function GetLogPath() As String
		Dim ret As String
		If G_元フォルダ = "" Then
			ret = ""
		Else
			Try
				' The file name is "source➡destination.txt" with forbidden characters turned
				' full-width by 禁止文字を全角化.
				Dim f As String = 禁止文字を全角化(G_元フォルダ & "➡" & G_先フォルダ) & ".txt"
				Dim p = Path.Combine(Logフォルダ(), f)
				' When the full path would exceed 259 characters, only the source name is used, so
				' pairs with the same source then share one log file.
				If Len(p) > 259 Then
					f = 禁止文字を全角化(G_元フォルダ) & ".txt"
					p = Path.Combine(Logフォルダ(), f)
				End If
				ret = p
			Catch ex As Exception
				MsgBox(ex.Message)
				ret = ""
			End Try
		End If
		Return ret
	End Function

#End Region

#Region "フォルダ関連"
	Private Sub ComboBox_元フォルダ_DragEnter(sender As Object, e As DragEventArgs)
		Call DragEnterSub(e)
	End Sub

	Private Sub ComboBox_元フォルダ_DragDrop(sender As Object, e As DragEventArgs)
		ComboBox_元フォルダ.Text = DragDropGetPath(e)
		G_設定名 = ""
	End Sub

	Private Sub ComboBox_先フォルダ_DragEnter(sender As Object, e As DragEventArgs)
		Call DragEnterSub(e)
	End Sub

	Private Sub ComboBox_先フォルダ_DragDrop(sender As Object, e As DragEventArgs)
		ComboBox_先フォルダ.Text = DragDropGetPath(e)
	End Sub

	Private Sub Button複写実行_Click(sender As Object, e As EventArgs) Handles Button複写実行.Click
		単独実行()
	End Sub

	Private Sub Form1_Move(sender As Object, e As EventArgs) Handles Me.Move
		再配置()
	End Sub

	Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
		再配置()
		If Form設定リストisOpen Then
			Form設定リスト.Height = Me.Height
		End If
	End Sub

	Private Sub 再配置()
		If Form.ActiveForm Is Me Then
			If Form設定リストisOpen Then
				新Formを左横に配置(Me, Form設定リスト)
			End If
		End If
		If Form詳細設定isOpen Then
			新Formを右横に配置(Me, Form詳細設定)
		End If
	End Sub

	''' <summary>
	''' 親フォルダへボタン処理
	''' </summary>
	Private Sub 元_親フォルダへButton_Click(sender As Object, e As EventArgs) Handles 元_親フォルダへButton.Click
		' Names are read before moving up; when both folders end in the same name they move up
		' together, e.g. C:\a\x and D:\b\x become C:\a and D:\b.
		Dim 元fn As String = Path.GetFileName(FC元.getPath)
		Dim 先fn As String = Path.GetFileName(FC先.getPath)
		FC元.親フォルダへButton_Click()
		If 先fn = 元fn Then
			FC先.親フォルダへButton_Click()
		End If
	End Sub

	Private Sub ComboBox_元フォルダ_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_元フォルダ.SelectedIndexChanged
		FC元.Folder_ComboBox_SelectedIndexChanged()
		Dim p = Path.GetFileName(FC元.getPath)
		' If the destination holds a subfolder named like the chosen source's last segment, the
		' destination switches to it, e.g. source C:\data\photos with destination D:\bk gives
		' D:\bk\photos when that folder exists.
		Dim w = Path.Combine(FC先.getPath, p)
		If Directory.Exists(w) Then
			ComboBox_先フォルダ.Text = w
		End If
	End Sub

	Private Sub ComboBox_元フォルダ_TextChanged(sender As Object, e As EventArgs) Handles ComboBox_元フォルダ.TextChanged
		' Every edit marks the settings as changed and restarts the existence check.
		G_元フォルダ = ComboBox_元フォルダ.Text
		G_設定変更した = True
		Call Button設定保存Visible()
		Call Button複写先フォルダ入力支援visible()

		Call 元フォルダ存在検査開始()

	End Sub

	Private Sub ComboBox_元フォルダ_DragDrop_1(sender As Object, e As DragEventArgs) Handles ComboBox_元フォルダ.DragDrop
		FC元.DragDrop(e)
	End Sub

	Private Sub ComboBox_元フォルダ_DragEnter_1(sender As Object, e As DragEventArgs) Handles ComboBox_元フォルダ.DragEnter
		FolderDragEnterSub(e)
	End Sub

	Private Sub 先_親フォルダへButton_Click(sender As Object, e As EventArgs) Handles 先_親フォルダへButton.Click
		FC先.親フォルダへButton_Click()
	End Sub

	Private Sub ComboBox_先フォルダ_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_先フォルダ.SelectedIndexChanged
		FC先.Folder_ComboBox_SelectedIndexChanged()
	End Sub

	Private Sub ComboBox_先フォルダ_TextChanged(sender As Object, e As EventArgs) Handles ComboBox_先フォルダ.TextChanged
		G_先フォルダ = ComboBox_先フォルダ.Text
		G_設定変更した = True
		Call Button設定保存Visible()
		Call Button複写先フォルダ入力支援visible()
		Call 先フォルダ存在検査開始()
	End Sub

	Private Sub Button複写先フォルダ入力支援visible()
		' Same condition that 転送先入力支援 checks, so the button appears only when clicking it can open
		' the dialog.
		If ComboBox_先フォルダ.Text = "" AndAlso ComboBox_元フォルダ.Text <> "" Then
			Button複写先フォルダ入力支援.Visible = True

		Else
			Button複写先フォルダ入力支援.Visible = False
		End If
	End Sub

	Private Sub ComboBox_先フォルダ_DragEnter_1(sender As Object, e As DragEventArgs) Handles ComboBox_先フォルダ.DragEnter
		FolderDragEnterSub(e)
	End Sub

	Private Sub ComboBox_先フォルダ_DragDrop_1(sender As Object, e As DragEventArgs) Handles ComboBox_先フォルダ.DragDrop
		FC先.DragDrop(e)
	End Sub

	Private Sub ComboBox_元フォルダ_DropDown(sender As Object, e As EventArgs) Handles ComboBox_元フォルダ.DropDown
		FC元.Folder_ComboBox_DropDown()
	End Sub

	Private Sub ComboBox_先フォルダ_DropDown(sender As Object, e As EventArgs) Handles ComboBox_先フォルダ.DropDown
		FC先.Folder_ComboBox_DropDown()
	End Sub

#End Region

#Region "設定リスト"
	Private Sub CheckBox設定リスト_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox設定リスト.CheckedChanged
		' Nothing opens before Form1_Shown has run (under Mono CanFocus is already True during Load),
		' so setting Checked during Load does not open the list here. Form1_Shown opens it instead.
		If Not 表示済み OrElse Not CanFocus Then
			Return
		End If
		設定リスト()
	End Sub

	Private Sub 設定リスト()
		If CheckBox設定リスト.Checked Then
			設定リスト表示()
		Else
			設定リスト閉じる()
		End If
	End Sub

#End Region

#Region "詳細設定"
	Private Sub CheckBox_詳細設定_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_詳細設定.CheckedChanged
		If Not 表示済み OrElse Not CanFocus Then
			Return
		End If
		詳細設定()
	End Sub

	Private Sub 詳細設定()
		If CheckBox_詳細設定.Checked Then
			詳細設定表示()
		Else
			詳細設定閉じる()
		End If
	End Sub

#End Region

#Region "フォルダ関連"
	Private Sub Button参照1_Click(sender As Object, e As EventArgs)
		FC元.Folder参照Button_Click()
	End Sub
	Private Sub Button参照2_Click(sender As Object, e As EventArgs)
		FC先.Folder参照Button_Click()
	End Sub

	Private Sub Button先フォルダ_Click(sender As Object, e As EventArgs) Handles Button先フォルダ.Click
		OpenFolder(G_先フォルダ)
	End Sub

	Private Sub Button元フォルダ_Click(sender As Object, e As EventArgs) Handles Button元フォルダ.Click
		' Reads the combo text; it equals G_元フォルダ because TextChanged copies it there.
		OpenFolder(ComboBox_元フォルダ.Text)
	End Sub

	Private Sub Button中断_Click(sender As Object, e As EventArgs) Handles Button中断.Click
		' Only raises the shared flag; nothing here stops the worker directly.
		Beep()
		中断指示 = True
	End Sub
#End Region

	Private Sub Form1_Activated(sender As Object, e As EventArgs) Handles Me.Activated
		' The log age is hidden on activation; 設定変更反映 shows it again.
		TextBox_Time.Visible = False
	End Sub

#Region "ドライブ表現"

	Private Sub CheckBox先_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox先.CheckedChanged
		' Reacts only to a checkbox the user has focused, so the programmatic changes from
		' CheckBox反映 do not convert the path.
		If CheckBox先.Focused Then
			FC先.ドライブ表現設定()
		End If
	End Sub

	Private Sub CheckBox元_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox元.CheckedChanged
		If CheckBox元.Focused Then
			FC元.ドライブ表現設定()
		End If
	End Sub
#End Region

#Region "実行"
	Public Sub 単独実行()
		' While a copy runs no second one starts: a set launched with /RUN runs its first copy with the
		' 複写実行 button still shown.
		If 実行中 Then Return
		開始処理(True)
		複写実行()
	End Sub

	Public Sub 開始処理(単独処理mode As Boolean)
		単独設定実行 = 単独処理mode
		中断指示 = False
		VisibleSet(False)
		ProgressBar1.Visible = True 'サイズ変更時、この文がないと表示されない
		TextBox_Time.Text = ""
		入力不能にする()
	End Sub

	Public Sub 終了処理()
		System.Media.SystemSounds.Asterisk.Play()
		入力可能に戻す()
		VisibleSet(True)
		終了動作()
	End Sub

	Private Sub 終了動作()
		Select Case G_終了動作種別
			Case C_終了動作_閉じる
				Me.Close()
			Case C_終了動作_スタンバイ
				スタンバイする()
			Case C_終了動作_休止
				休止状態にする()
			Case C_終了動作_シャットダウン
				' Closing here fires FormClosing with 実行中 already False, so the close is not
				' blocked and FormClosed saves the settings before shutdown is requested.
				Me.Close()
				シャットダウンする()
			Case Else
		End Select
	End Sub

	Private Sub 入力不能にする()
		入力可能設定(False)
	End Sub

	Private Sub 入力可能に戻す()
		入力可能設定(True)
	End Sub

	Private Sub 入力可能設定(enable As Boolean)
		CheckBox元.Enabled = enable
		CheckBox先.Enabled = enable
		ComboBox_元フォルダ.Enabled = enable
		ComboBox_先フォルダ.Enabled = enable
		If Form詳細設定isOpen Then
			Form詳細設定.入力可能設定(enable)
		End If
	End Sub

	Public Sub 複写実行()
		実行中 = True
		TextBox_Log.Text = ""
		BackgroundWorker1.WorkerReportsProgress = True
		BackgroundWorker1.RunWorkerAsync()
	End Sub

	''' <summary>
	''' Runs on a worker thread, so 複写処理 must send UI changes through bw.ReportProgress instead of
	''' touching controls.
	''' </summary>
	Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
		Dim bw As BackgroundWorker = CType(sender, BackgroundWorker)
		複写処理(bw)
	End Sub

	Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
		' An exception from 複写処理 ends up in e.Error; the log is still written afterwards.
		If e.Error IsNot Nothing Then
			MsgOut("エラーが発生した")
		End If

		LogOut()
		実行中 = False
		If 単独設定実行 Then
			Call Me.終了処理()
		End If
	End Sub

	Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
		' ProgressPercentage carries a message kind, not a percentage; UserState holds text, a bar
		' value or a bar colour to match. This runs on the UI thread.
		Select Case e.ProgressPercentage
			Case BGN_MsgOut
				TextBox_Log.AppendText(e.UserState & vbCrLf)
			Case BGN_処理内容表示
				TextBox_実行中file.Text = e.UserState
			Case BGN_プログレスバー設定
				ProgressBar1.Value = e.UserState
			Case BGN_プログレスバー初期化
				With ProgressBar1
					.ForeColor = e.UserState
					.Value = 0
				End With
		End Select
	End Sub
#End Region

#Region "メニュー"
	Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
		' While a copy or a series runs, the 複写実行 button is hidden, and so is its menu item greyed.
		ToolStripMenuItem複写実行.Enabled = Button複写実行.Visible
	End Sub

	Private Sub ToolStripMenuItem設定リスト_Click(sender As Object, e As EventArgs)
		CheckBox設定リスト.Checked = Not CheckBox設定リスト.Checked
	End Sub

	Private Sub ToolStripMenuItem詳細設定_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem詳細設定.Click
		CheckBox_詳細設定.Checked = Not CheckBox_詳細設定.Checked
	End Sub

	Private Sub ToolStripMenuItem複写実行_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem複写実行.Click
		単独実行()
	End Sub

	Private Sub ToolStripMenuItem終了時動作指定_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem終了時動作指定.Click
		終了時指定()
	End Sub

	Private Sub ToolStripMenuItem設定保存_Click(sender As Object, e As EventArgs)
		設定保存()
	End Sub

	Private Sub ToolStripMenuItem設定保守_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem設定保守.Click
		設定リスト表示()
		Form設定リスト.設定メニュー()
	End Sub

	Private Sub ToolStripMenuItem連続処理_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem連続処理.Click
		設定リスト表示()
		Form設定リスト.Open連続処理()
	End Sub

	Private Sub ToolStripMenuItem説明書_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem説明書.Click
		説明書()
	End Sub

	Private Sub ToolStripMenuItem終了_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem終了.Click
		Me.Close()
	End Sub


	Private Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
		Select Case e.KeyCode
			' The Alt key opens the context menu at the cursor; the key release is also marked
			' handled.
			Case Keys.Menu
				メニュー()
				e.Handled = True
		End Select
	End Sub

	Public Sub メニュー()
		Dim mp As Point = Cursor.Position
		Me.ContextMenuStrip1.Show(mp)

	End Sub

	Private Sub Form1_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
		Select Case e.KeyCode
			Case Keys.Menu
				e.Handled = True
		End Select
	End Sub
#End Region

#Region "複写先フォルダ入力支援"
	Private Sub 転送先入力支援()
		If ComboBox_先フォルダ.Text <> "" OrElse ComboBox_元フォルダ.Text = "" Then
			Return
		End If
		Dim form As New Form複写先入力支援
		' The dialog gets the source as a normal path; an accepted path is applied through
		' FC先.Folder設定.
		form.元フォルダ = ボリューム名形式pathを通常pathに(ComboBox_元フォルダ.Text)
		If form.ShowDialog() = DialogResult.OK Then
			Dim w As String = form.TextBox転送先フォルダパス.Text
			FC先.Folder設定(w)
		End If
	End Sub

	Private Sub Button複写先フォルダ入力支援_Click(sender As Object, e As EventArgs) Handles Button複写先フォルダ入力支援.Click
		転送先入力支援()
	End Sub

#End Region

	Private Sub 元フォルダ存在検査開始()
		If Not フォルダ存在検査(ComboBox_元フォルダ, Button元フォルダ) Then
			元フォルダの検査すべし = True
			Timerフォルダ存在確認.Start()
		End If
	End Sub

	Private Sub 先フォルダ存在検査開始()
		If Not フォルダ存在検査(ComboBox_先フォルダ, Button先フォルダ) Then
			先フォルダの検査すべし = True
			Timerフォルダ存在確認.Start()
			Call フォルダ作成ボタン表示()
		Else
			Button先フォルダ作成.Visible = False
		End If
	End Sub

	Private Sub Timerフォルダ存在確認_Tick(sender As Object, e As EventArgs) Handles Timerフォルダ存在確認.Tick
		' While the destination is missing, each tick re-evaluates whether the create button can
		' be shown.
		If 先フォルダの検査すべし Then
			If フォルダ存在検査(ComboBox_先フォルダ, Button先フォルダ) Then
				先フォルダの検査すべし = False
			Else
				Call フォルダ作成ボタン表示()
			End If
		End If
		If 元フォルダの検査すべし Then
			If フォルダ存在検査(ComboBox_元フォルダ, Button元フォルダ) Then
				元フォルダの検査すべし = False
			End If
		End If

		If Not 先フォルダの検査すべし AndAlso Not 元フォルダの検査すべし Then
			Timerフォルダ存在確認.Stop()
		End If

	End Sub

	Private Function フォルダ存在検査(combobox As ComboBox, リンクボタン As Button) As Boolean
		' A missing folder turns the combo text red and greys the open button with a No cursor; an
		' existing one restores black text and a blue link.
		Dim p As String = ボリューム名形式pathを通常pathに(combobox.Text)
		If Not Directory.Exists(p) Then
			combobox.ForeColor = Color.Red
			リンクボタン.ForeColor = Color.Gray
			リンクボタン.Cursor = Cursors.No
			Return False
		Else
			combobox.ForeColor = Color.Black
			リンクボタン.ForeColor = Color.Blue
			リンクボタン.Cursor = Cursors.Hand
			Return True
		End If
	End Function
	Private Sub フォルダ作成ボタン表示()
		Try
			' The create button appears only when the drive root exists; any exception from the
			' path leaves it as it was.
			Dim p As String = Path.GetPathRoot(Get先フォルダpath())
			If Directory.Exists(p) Then
				Button先フォルダ作成.Visible = True
			End If
		Catch ex As Exception

		End Try
	End Sub

	Private Sub Button先フォルダ作成_Click(sender As Object, e As EventArgs) Handles Button先フォルダ作成.Click
		Try
			Dim p As String = Get先フォルダpath()
			' CreateDirectory also creates missing parent folders; the combo colour updates on the
			' next timer tick, since TextChanged does not fire.
			Directory.CreateDirectory(p)
			Button先フォルダ作成.Visible = False
		Catch ex As Exception
			BeepMsg(ex.Message, "")
		End Try

	End Sub

	Private Function Get先フォルダpath() As String
		Return ボリューム名形式pathを通常pathに(ComboBox_先フォルダ.Text)
	End Function

	Private Sub PictureBox_Help_Click(sender As Object, e As EventArgs) Handles PictureBox_Help.Click
		Help("doc\index")
	End Sub

End Class
