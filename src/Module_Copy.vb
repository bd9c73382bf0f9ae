' Mirrors a source folder tree into a destination folder on a BackgroundWorker thread, choosing
' for each file between a normal copy, a shortcut back to the source, a zero-byte placeholder, or
' moving an already present destination file of matching size and write time into place. 複写処理
' resolves both roots, registers them with the two relative-path managers, optionally indexes the
' destination, then walks the source tree recursively; an optional pass afterwards deletes
' destination files and empty folders with no source counterpart. Every walk shares the
' module-level 中断指示 flag, checked before each folder and file, and the PGvalue progress position,
' which nested プログレスバー処理 instances advance within their parent's share. All UI output goes through
' BgWorker.ReportProgress, so BgWorker must be set before any message is sent.
Imports Microsoft.VisualBasic.FileIO

Module Module_Copy
    Public 実行中 As Boolean
    ''' <summary>
    ''' Shared stop flag: set to True here when a root folder is missing, and checked before each
    ''' folder and file in every walk so that recursion unwinds early; the final message reports
    ''' "中止" when it is set.
    ''' </summary>
    Public 中断指示 As Boolean = False
    Private K_元フォルダ As String
    Private K_先フォルダ As String
    ''' <summary>
    ''' Index of the destination's existing files, keyed by size, built only when G_適用COPYする is on
    ''' and consulted by 適用copy before a new file is copied.
    ''' </summary>
    Private 適用情報 As New C適用準備(Form1)
    Private 適用size As Long
    Private 短切size As Long
    ''' <summary>
    ''' Full span of the progress bar; each walk starts by handing this whole span to its top-level
    ''' folder, which divides it among its children.
    ''' </summary>
    Private BarMaxValue As Integer = 100000
    ''' <summary>
    ''' Two path mappers, one per root: a source path is cut to a relative path by 元相対管理 and rebuilt
    ''' under the destination root by 先相対管理, and the deletion passes do the reverse.
    ''' </summary>
    Private 先相対管理 As New 転送先の相対フォルダ管理
    Private 元相対管理 As New 転送先の相対フォルダ管理

    ''' <summary>
    ''' Passed as the first argument of ReportProgress to say what the second argument holds: a log
    ''' line, a status text, a bar value or a bar colour.
    ''' </summary>
    Public Const BGN_MsgOut As Integer = 0
    Public Const BGN_処理内容表示 As Integer = 1
    Public Const BGN_プログレスバー設定 As Integer = 2
    Public Const BGN_プログレスバー初期化 As Integer = 3

    Private BgWorker As System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Entry point on the worker thread. Both roots must exist, otherwise the walk never starts and
    ''' 中断指示 is left True. Size thresholds are parsed once here before the walk. The bar is reset to
    ''' silver only on normal completion, so an aborted run leaves the bar where it stopped.
    ''' </summary>
    Public Sub 複写処理(bw As System.ComponentModel.BackgroundWorker)
        BgWorker = bw
        Dim 開始時刻 As Date = Now
        K_元フォルダ = ボリューム名形式pathを通常pathに(G_元フォルダ)
        K_先フォルダ = ボリューム名形式pathを通常pathに(G_先フォルダ)
        If Not System.IO.Directory.Exists(K_元フォルダ) Then
            ErrorMsg(K_元フォルダ, "コピー元フォルダ不在")
            中断指示 = True
            Exit Sub
        End If
        If Not System.IO.Directory.Exists(K_先フォルダ) Then
            ErrorMsg(K_先フォルダ, "コピー先フォルダ不在")
            中断指示 = True
            Exit Sub
        End If
        MsgOut("[開始] " + Format(Now, My.Settings.日時書式))
        MsgOut(K_元フォルダ)
        MsgOut("　→　" + K_先フォルダ)
        適用size = GetSize(G_適用サイズ)
        短切size = GetSize(G_短切サイズ)
        複写処理main()
        Dim 終了状態 As String = "終了"
        If 中断指示 Then
            終了状態 = "中止"
        Else
            プログレスバー初期化(Color.Silver)
        End If
        MsgOut("[" + 終了状態 + "] " + Format(Now, My.Settings.日時書式) + "　" + 処理時間表現(Now - 開始時刻))
    End Sub

    ''' <summary>
    ''' The order matters: the relative mappers must be registered before any File情報 is built, and
    ''' the destination index must be taken before new files are written, or 適用copy could match
    ''' files this run has just created.
    ''' </summary>
    Private Sub 複写処理main()
        先相対管理.基本登録(K_先フォルダ)
        元相対管理.基本登録(K_元フォルダ)
        If G_適用COPYする Then
            処理内容表示("転送先フォルダ情報取得中")
            適用情報.準備(K_先フォルダ)
            If 中断指示 Then Exit Sub
        End If
        プログレスバー初期化(Color.Lime)
        ' The selection list is read from the source root and only consulted for entries at depth
        ' 1, in フォルダ該当検査 and ファイル該当検査.
        If G_選抜する Then
            G_選抜.read(K_元フォルダ)
        End If
        複写処理フォルダs(K_元フォルダ, 1, BarMaxValue)
        ' The deletion pass runs only after the whole copy walk, so it judges "extra" destination
        ' files against the finished tree.
        If G_削除指示 Then
            削除処理()
        End If
    End Sub

    ''' <summary>
    ''' Recursive copy walk. 階層 is the depth below the source root (1 for the root's direct
    ''' children) and bar刻み枠 is this folder's share of the bar. Subfolders are handled before files,
    ''' and any I/O exception for this folder is logged and ends only this folder, leaving its
    ''' siblings to continue.
    ''' </summary>
    Private Sub 複写処理フォルダs(元folder As String, 階層 As Integer, bar刻み枠 As Integer)
        If 元folder = K_先フォルダ Then Exit Sub ' 가끔 그럴수 있음
        ' True means this folder is already fully handled (copied whole by CopyDirectory) or could
        ' not be created, so its contents are not walked.
        If 転送先にフォルダがない場合の処理(元folder) Then Exit Sub
        Try
            Dim folder_list() As String = System.IO.Directory.GetDirectories(元folder)
            Dim file_list() As String = System.IO.Directory.GetFiles(元folder)
            ' Each subfolder weighs 15 files in the bar split, and each recursive call receives
            ' bp.Folder単位 as its own span.
            Dim bp As New プログレスバー処理(bar刻み枠, folder_list.Length, file_list.Length)
            For Each path As String In folder_list
                If 中断指示 Then Exit Sub
                ' A folder whose name ends in a full-width space is renamed first if the user
                ' agrees; path is passed ByRef so the recursion below uses the trimmed name. If
                ' the user declines or the rename fails, the folder is skipped and OpenFolder is
                ' called on the folder being walked.
                If 末尾空白チェック(path) Then
                    If フォルダ該当検査(path, 階層) Then
                        複写処理フォルダs(path, 階層 + 1, bp.Folder単位)
                    End If
                Else
                    OpenFolder(元folder)
                End If
                bp.NextFolder()
            Next
            ' In 空虚 mode with the folder-only option, the return comes after all subfolders are
            ' walked, so only the folder structure is reproduced and no file in the tree is
            ' processed.
            If G_空虚COPYする Then
                If G_フォルダのみの空虚COPY Then Exit Sub
            End If
            For i = 0 To file_list.Length - 1
                If 中断指示 Then Exit Sub
                Dim path As String = file_list(i)
                If ファイル該当検査(path, 階層) Then
                    ファイルの複写処理(path)
                End If
                bp.NextFile()

            Next
        Catch ex As Exception
            ErrorMsg(ex.Message, 元folder)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the walk may descend into path. Only a trailing ideographic space (U+3000)
    ''' is checked; an ASCII trailing space passes unchanged. On success path is replaced with its
    ''' TrimEnd form, which also removes any further trailing whitespace.
    ''' </summary>
    Private Function 末尾空白チェック(ByRef path As String) As Boolean
        If Microsoft.VisualBasic.Right(path, 1) <> "　" Then Return True
        System.Media.SystemSounds.Exclamation.Play()
        Dim dr = New Form_MsgBox("コピー元のフォルダ名の末尾の空白を削除します:「" + path + "」", "フォルダ名変更確認", MessageBoxButtons.OKCancel).ShowDialog()
        If dr = DialogResult.OK Then
            OpenFolder(System.IO.Path.GetDirectoryName(path))
            If Not フォルダ名の末尾空白を除去(path) Then
                ErrorMsg("[■末尾空白フォルダ名変更失敗]" + path, "")
                Return False
            End If
            MsgOut("[■フォルダ名の末尾空白除去]" + path)
            path = path.TrimEnd()
            Return True
        End If
        MsgOut("[■末尾空白フォルダ名　スキップ] 「" + path + "」")
        Return False
    End Function

    ''' <summary>
    ''' Renames in two moves through "&lt;path&gt;.tmp!" instead of a single move. If the first move
    ''' fails nothing has changed; if the second fails the folder is left under the ".tmp!" name,
    ''' and False is returned in both cases.
    ''' </summary>
    Private Function フォルダ名の末尾空白を除去(path As String) As Boolean
        Dim newpath As String = path.TrimEnd
        Dim tmppath As String = path + ".tmp!"
        Dim msg As String = フォルダ名変更(path, tmppath)
        If msg <> "" Then
            Return False
        End If
        msg = フォルダ名変更(tmppath, newpath)
        If msg <> "" Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns "" on success, otherwise the exception message; callers only test for a non-empty
    ''' result.
    ''' </summary>
    Private Function フォルダ名変更(path As String, newpath As String) As String
        Try
            System.IO.Directory.Move(path, newpath)
        Catch ex As Exception
            Return ex.Message
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Creates the destination counterpart of 元folder when it is missing. In plain mode (no 適用, no
    ''' 短切, no 空虚) a new folder is filled in one step by CopyDirectory and True is returned so the
    ''' per-file walk is skipped; in any special mode only the empty folder is made, because its
    ''' files need per-file handling. An existing destination folder always yields False, so its
    ''' files are compared one by one.
    ''' </summary>
    Private Function 転送先にフォルダがない場合の処理(元folder As String) As Boolean
        Dim 相対folder As String = 元相対管理.Get相対path(元folder)
        Dim 新先folder As String = 先相対管理.Get絶対path(相対folder)
        処理内容表示(相対folder)
        Try
            If Not System.IO.Directory.Exists(新先folder) Then
                System.IO.Directory.CreateDirectory(新先folder)
                If Not (G_適用COPYする = False AndAlso G_短切COPYする = False) OrElse G_空虚COPYする = True Then
                    MsgOut("[□新規フォルダ作成] " + 相対folder)
                Else
                    MsgOut("[■新規フォルダCOPY] " + 相対folder)
                    フォルダcopy(元folder, 新先folder)
                    Return True
                End If
            End If
        Catch ex As Exception
            ErrorMsg(ex.Message, "新規フォルダ処理" + 新先folder)
            ' Returning True on failure makes the caller skip this source folder, since its files
            ' would have nowhere to go.
            Return True
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Copies a whole folder with the VB FileSystem helper. Cancelling from the dialog throws and
    ''' lands in the Catch, which logs the error and passes the source folder to ProcessStart.
    ''' </summary>
    Private Sub フォルダcopy(元folder As String, 新先folder As String)
        Try
            Dim uiopt As UIOption
            If G_進行状況ダイアログを表示しない Then
                uiopt = UIOption.OnlyErrorDialogs
            Else
                uiopt = UIOption.AllDialogs
            End If
            My.Computer.FileSystem.CopyDirectory(元folder, 新先folder, uiopt, UICancelOption.ThrowException)
        Catch ex As Exception
            ErrorMsg(ex.Message, "フォルダCOPY")
            ProcessStart(元folder)
        End Try
    End Sub

    ''' <summary>
    ''' Building File情報 already decides the destination name, so the existence test checks the
    ''' decorated name (".lnk" or size-tagged) for shortcut and placeholder modes, not the plain
    ''' source name.
    ''' </summary>
    Private Sub ファイルの複写処理(元path As String)
        Dim fj As New File情報(元path)
        Try
            処理内容表示(fj.相対path)
            If System.IO.File.Exists(fj.新先path) Then
                転送先に既存時のCOPY(fj)
            Else
                転送先に不在時のCOPY(fj)
            End If
        Catch ex As Exception
            ErrorMsg(ex.Message, fj.相対path)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the destination only when it is older than the source; an equal or newer
    ''' destination is left alone. The old file is first moved to
    ''' "&lt;name&gt;.backup!yyyy_MM_dd_HH_mm_ss" so a failed copy does not lose it.
    ''' </summary>
    Private Sub 転送先に既存時のCOPY(fj As File情報)
        Dim 先更新日 As Date = System.IO.File.GetLastWriteTime(fj.新先path)
        ' Shortcut and placeholder branches report no failure, so 複写成功 stays True for them and
        ' their backup is always deleted unless the run is aborted.
        If 先更新日 < fj.更新日 Then
            Dim backupPath As String = fj.新先path + ".backup!" + Now.ToString("yyyy_MM_dd_HH_mm_ss")
            Dim 複写成功 As Boolean = True
            MoveRtn(fj.新先path, backupPath)
            If fj.短切する Then
                MsgOut("[⇨更新リンク]" + fj.日付表記 + fj.相対path)
                短切copy(fj)
            ElseIf G_空虚COPYする Then
                MsgOut("[☆]" + fj.日付表記 + fj.相対path)
                空虚copy(fj)
            Else
                MsgOut("[○更新保存]" + fj.日付表記 + fj.相対path)
                複写成功 = 通常Copy(fj.元path, fj.新先path)
            End If
            ' On abort, or when the copy failed, the backup stays in place. Otherwise it is deleted
            ' permanently, bypassing the recycle bin.
            If 中断指示 OrElse Not 複写成功 Then Exit Sub
            ファイル削除(backupPath, True)
        Else
            ' ここになることはないはず。
        End If

    End Sub

    ''' <summary>
    ''' A missing destination file is first offered to 適用copy, which may move a matching existing
    ''' file into place; only when that finds nothing is a shortcut, placeholder or full copy
    ''' written.
    ''' </summary>
    Private Sub 転送先に不在時のCOPY(fj As File情報)
        If G_適用COPYする Then
            If 適用copy(fj) Then Exit Sub
        End If
        If fj.短切する Then
            MsgOut("[➡新規リンク]" + fj.日付表記 + fj.相対path)
            短切copy(fj)
        ElseIf G_空虚COPYする Then
            MsgOut("[★]" + fj.日付表記 + fj.相対path)
            空虚copy(fj)
        Else
            MsgOut("[●新規保存]" + fj.日付表記 + fj.相対path)
            通常Copy(fj.元path, fj.新先path)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when a destination file was moved into place instead of copying. A match needs
    ''' the file to be at least 適用size, a size shared by exactly one file in the index, and an
    ''' identical last write time. The matched size is removed from the index so the same
    ''' destination file cannot be claimed twice.
    ''' </summary>
    Private Function 適用copy(fj As File情報) As Boolean
        Dim 適応path As String = ""
        Dim 適応OK As Boolean = False
        If fj.FileSize >= 適用size Then
            適応path = 適用情報.SizeToPath(fj.FileSize)
            If 適応path <> "" Then
                Dim 先更新日 As Date = System.IO.File.GetLastWriteTime(適応path)
                If 先更新日 = fj.更新日 Then
                    適応OK = True
                    適用情報.ReMove(fj.FileSize)
                End If
            End If
        End If
        If 適応OK Then
            ' The log tag reflects what changed: same folder means only the name changed, same
            ' name means only the folder changed, otherwise both.
            If System.IO.Path.GetDirectoryName(適応path) = System.IO.Path.GetDirectoryName(fj.新先path) Then
                MsgOut("[★名前変更] " + 適応path + " → " + System.IO.Path.GetFileName(fj.新先path))
            ElseIf System.IO.Path.GetFileName(適応path) = System.IO.Path.GetFileName(fj.新先path) Then
                MsgOut("[★配置移動] " + 適応path + " → " + fj.相対path)
            Else
                MsgOut("[★配置名前変更] " + 適応path + " → " + fj.相対path)
            End If
            MoveRtn(適応path, fj.新先path)
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Failures are logged, not thrown, so callers carry on as if the move had happened.
    ''' </summary>
    Private Sub MoveRtn(元path As String, 先path As String)
        Try
            System.IO.File.Move(元path, 先path)
        Catch ex As Exception
            ErrorMsg("元:" & 元path & vbCrLf & "先:" & 先path & vbCrLf & ex.Message, "Move Error")
        End Try
    End Sub

    ''' <summary>
    ''' Returns False on any copy failure, including a cancel from the dialog, which
    ''' UICancelOption.ThrowException turns into an exception; 転送先に既存時のCOPY uses this to keep its
    ''' backup.
    ''' </summary>
    Public Function 通常Copy(元path As String, 先path As String) As Boolean
        Dim uiopt As UIOption
        If G_進行状況ダイアログを表示しない Then
            uiopt = UIOption.OnlyErrorDialogs
        Else
            uiopt = UIOption.AllDialogs
        End If
        Try
            My.Computer.FileSystem.CopyFile(元path, 先path, uiopt, UICancelOption.ThrowException)
        Catch ex As Exception
            ErrorMsg("元=" & 元path & "  | 先=" & 先path & " | " & ex.Message, "Copy Error")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Writes a shortcut to the source file at the size-tagged ".lnk" path. If creation fails,
    ''' ".lnk" is stripped (e.g. "a (1.46GB).mp4.lnk" becomes "a (1.46GB).mp4"), an empty file is
    ''' written there instead, and fj.新先path is updated so the timestamps below land on that file.
    ''' </summary>
    Private Sub 短切copy(fj As File情報)
        Dim linkTarget As String = fj.元path
        Dim ショートカット新path As String = fj.新先path
        Dim msg As String = Makeショートカットファイル(ショートカット新path, linkTarget, "", "")
        If msg <> "" Then
            MsgOut("[▲ショートカット作成失敗]")
            ショートカット新path = 拡張子除去(ショートカット新path)
            空虚TextWrite(ショートカット新path)
            fj.新先path = ショートカット新path
        End If
        日付情報設定(fj)
    End Sub

    ''' <summary>
    ''' Drops only the last extension, keeping the folder part.
    ''' </summary>
    Private Function 拡張子除去(path) As String
        Return System.IO.Path.Combine(System.IO.Path.GetDirectoryName(path), System.IO.Path.GetFileNameWithoutExtension(path))
    End Function

    ''' <summary>
    ''' A placeholder is an empty file whose timestamps copy the source, so later runs compare it by
    ''' date like a real copy.
    ''' </summary>
    Private Sub 空虚copy(fj As File情報)
        空虚TextWrite(fj.新先path)
        日付情報設定(fj)
    End Sub

    ''' <summary>
    ''' An existing file at the path is overwritten with empty content.
    ''' </summary>
    Public Sub 空虚TextWrite(writeFilePath As String)
        Try
            System.IO.File.WriteAllText(writeFilePath, "", System.Text.Encoding.Default)
        Catch ex As Exception
            ErrorMsg(ex.Message, "writeFile error")
        End Try
    End Sub

    ''' <summary>
    ''' Copying the source timestamps onto the new file is what lets a later run find it up to date
    ''' (the LastWriteTime comparison in 転送先に既存時のCOPY) and lets 適用copy match it by write time.
    ''' </summary>
    Private Sub 日付情報設定(fj As File情報)
        Try
            With fj
                System.IO.File.SetCreationTime(fj.新先path, .作成日)
                System.IO.File.SetLastWriteTime(fj.新先path, .更新日)
                System.IO.File.SetLastAccessTime(fj.新先path, .アクセス日)
            End With
        Catch ex As Exception
            ErrorMsg(ex.Message, "日付設定")
        End Try
    End Sub

    ''' <summary>
    ''' E.g. "x\a.mp4" at 1572864000 bytes becomes "x\a (1.46GB).mp4.lnk".
    ''' </summary>
    Private Function 短切filePath(先path As String, filesize As Long) As String
        Return サイズ表記付Path(先path, filesize) + ".lnk"
    End Function

    Private Function 空虚filePath(先path As String, filesize As Long) As String
        Return サイズ表記付Path(先path, filesize) + ".txt"
    End Function

    ''' <summary>
    ''' The size goes in brackets before the extension, the form that サイズ付加名調査 reads back: "a.mp4"
    ''' becomes "a (1.46GB).mp4".
    ''' </summary>
    Private Function サイズ表記付Path(先path As String, filesize As Long) As String
        Return System.IO.Path.Combine(System.IO.Path.GetDirectoryName(先path), System.IO.Path.GetFileNameWithoutExtension(先path) + " (" + ファイルサイズ表記(filesize) + ")" + System.IO.Path.GetExtension(先path))
    End Function

    ''' <summary>
    ''' Each unit is used while the value stays below 1000 of it, not 1024. Example: 1572864000
    ''' bytes gives 1536000 KB and 1500 MB, both at least 1000, so GB is used: 1572864000 /
    ''' 1073741824 = 1.4648 shown as "1.46GB". 999 bytes gives "999Byte".
    ''' </summary>
    Private Function ファイルサイズ表記(ファイルサイズ As Long) As String
        Dim サイズ表記 As String
        If ファイルサイズ < 1000 Then
            サイズ表記 = 三桁表記(ファイルサイズ) + "Byte"
        ElseIf ファイルサイズ / 1024 < 1000 Then
            サイズ表記 = 三桁表記(ファイルサイズ / 1024) + "KB"
        ElseIf ファイルサイズ / 1048576 < 1000 Then
            サイズ表記 = 三桁表記(ファイルサイズ / 1048576) + "MB"
        Else
            サイズ表記 = 三桁表記(ファイルサイズ / 1073741824) + "GB"
        End If
        Return サイズ表記
    End Function

    ''' <summary>
    ''' Keeps about three significant digits: 1.4648 → "1.46", 25.3 → "25.3", 512.7 → "513".
    ''' </summary>
    Private Function 三桁表記(n As Single) As String
        If n < 10 Then
            Return n.ToString("0.00")
        ElseIf n < 100 Then
            Return n.ToString("0.0")
        Else
            Return n.ToString("0")
        End If
    End Function

    ''' <summary>
    ''' Deletes permanently every zero-length file in the destination counterpart of 元path; files of
    ''' any other length are kept.
    ''' </summary>
    Private Sub 先方の空虚file除去(元path As String)
        Dim 相対folder As String = 元相対管理.Get相対path(元path)
        Dim 新先folder As String = 先相対管理.Get絶対path(相対folder)
        Dim file_list() As String = System.IO.Directory.GetFiles(新先folder)
        For Each path As String In file_list
            If 中断指示 Then Exit Sub
            Dim fi As New System.IO.FileInfo(path)
            If fi.Length = 0 Then ' 0バイトに限る
                ファイル削除(path, True)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns False only in shortcut mode for a ".lnk" whose stem ends in "B)" and contains "(",
    ''' when the real file named by the part before the bracket already sits beside it. Example "a
    ''' (1.46GB).mp4.lnk": fn = "a (1.46GB).mp4", fn2 = "a (1.46GB)", ext = ".mp4", giving "a.mp4".
    ''' Each candidate path is logged.
    ''' </summary>
    Private Function 短切りショートカットではない(path As String) As Boolean
        If G_短切COPYする = False Then Return True
        Dim ext As String = System.IO.Path.GetExtension(path)
        If ext.ToLower <> ".lnk" Then Return True ' linkではない
        Dim fn As String = System.IO.Path.GetFileNameWithoutExtension(path)
        Dim fn2 As String = System.IO.Path.GetFileNameWithoutExtension(fn)
        ext = System.IO.Path.GetExtension(fn)
        If Microsoft.VisualBasic.Right(fn2, 2) <> "B)" Then Return True ' size表記がない
        Dim point As Integer = fn2.LastIndexOf("(")
        If point < 0 Then Return True
        Dim n As String = fn2.Substring(0, point).Trim + ext
        Dim fp As String = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(path), n)
        MsgOut("▲" + fp)
        If System.IO.File.Exists(fp) Then Return False ' 実ファイルあり
        Return True
    End Function

    ''' <summary>
    ''' In shortcut mode a zero-byte file returns False; every other case returns True.
    ''' </summary>
    Private Function 短切Fileは除外検査(path As String) As Boolean
        If G_短切COPYする Then
            Dim fi As New System.IO.FileInfo(path)
            If fi.Length = 0 Then ' 0バイトなら対象外
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Extra-file deletion runs before empty-folder removal, so folders emptied by deleting files
    ''' can be removed in the same run.
    ''' </summary>
    Private Sub 削除処理()
        If 中断指示 Then Exit Sub
        余計物の削除()
        If 中断指示 Then Exit Sub
        空のフォルダを削除する(K_先フォルダ)
    End Sub

    Private Sub 余計物の削除()
        処理内容表示("余分ファイル削除開始")
        プログレスバー初期化(Color.Red)
        余計物の削除s(K_先フォルダ, 1, BarMaxValue)
    End Sub

    ''' <summary>
    ''' Walks the destination tree with the same folder and file filters as the copy walk and
    ''' deletes each file whose mapped source file does not exist, sending it to the recycle bin
    ''' unless the setting says otherwise.
    ''' </summary>
    Private Sub 余計物の削除s(先folder As String, 階層 As Integer, pb割り当て As Integer)
        Try
            Dim folder_list() As String = System.IO.Directory.GetDirectories(先folder)
            Dim file_list() As String = System.IO.Directory.GetFiles(先folder)
            Dim bg As New プログレスバー処理(pb割り当て, folder_list.Length, file_list.Length)
            For Each path As String In folder_list
                If 中断指示 Then Exit Sub
                If フォルダ該当検査(path, 階層) Then
                    余計物の削除s(path, 階層 + 1, bg.Folder単位)
                End If
                bg.NextFolder()
            Next
            For Each 先path As String In file_list
                If 中断指示 Then Exit For
                ' Filtered-out files are never deleted, so excluded, unselected and system entries
                ' in the destination survive.
                If ファイル該当検査(先path, 階層) Then
                    Dim 元path As String = 調査する元path(先path)
                    If Not System.IO.File.Exists(元path) Then
                        ファイル削除(先path)
                    End If
                End If
                bg.NextFile()
            Next
        Catch ex As Exception
            ErrorMsg(ex.Message, "余計物の削除")
        End Try
    End Sub

    ''' <summary>
    ''' Maps a destination file name back to the source name it stands for. A ".lnk" has its
    ''' extension dropped and its size tag removed: "a (1.46GB).mp4.lnk" → "a (1.46GB).mp4" →
    ''' "a.mp4". Any other file loses a size tag only when it is zero bytes long, so a real file
    ''' whose name happens to end in "(…B)" keeps its own name.
    ''' </summary>
    Private Function 調査する元path(先path As String) As String
        Dim 元fn As String = System.IO.Path.GetFileName(先path)
        Dim 拡張子 As String = System.IO.Path.GetExtension(先path)
        If 拡張子 = ".lnk" Then
            Dim fn2 As String = System.IO.Path.GetFileNameWithoutExtension(元fn)
            Dim sizeField = New サイズ付加名調査(fn2)
            If sizeField.サイズ付加名である Then
                元fn = sizeField.サイズ除去名
            End If
        Else
            Dim sizeField = New サイズ付加名調査(元fn)
            If sizeField.サイズ付加名である Then
                If ファイルsize(先path) = 0 Then
                    元fn = sizeField.サイズ除去名
                End If
            End If
        End If
        Dim 元folder As String = Get元folder(先path)
        Return System.IO.Path.Combine(元folder, 元fn)
    End Function

    ''' <summary>
    ''' Converts the destination path to its relative form and rebuilds it under the source root,
    ''' returning only the folder part.
    ''' </summary>
    Private Function Get元folder(先path As String) As String
        Dim 相対path As String = 先相対管理.Get相対path(先path)
        Dim 元path As String = System.IO.Path.Combine(K_元フォルダ, 相対path)
        Return System.IO.Path.GetDirectoryName(元path)
    End Function

    Private Function ファイルsize(path As String) As Long
        Dim fi As New System.IO.FileInfo(path)
        Return fi.Length
    End Function

    ''' <summary>
    ''' Resets the bar to yellow and starts the walk with the full span at depth 1.
    ''' </summary>
    Public Sub 空のフォルダを削除する(folder As String)
        処理内容表示("転送先の空のフォルダ削除中")
        プログレスバー初期化(Color.Yellow)
        空のフォルダを削除するs(folder, 1, BarMaxValue)
    End Sub

    ''' <summary>
    ''' Children are processed before the parent's emptiness test, so a chain of nested empty
    ''' folders is removed bottom-up in one pass. A folder is deleted only if it has no entries at
    ''' all and its source counterpart does not exist; the destination root's own counterpart is the
    ''' source root, which exists, so the root is kept.
    ''' </summary>
    Public Sub 空のフォルダを削除するs(folder As String, 階層 As Integer, pb割り当て As Integer)
        Try
            Dim folder_list() As String = System.IO.Directory.GetDirectories(folder)
            Dim bg As New プログレスバー処理(pb割り当て, folder_list.Length, 0)
            For Each path As String In folder_list
                If 中断指示 Then Exit Sub
                If フォルダ該当検査(path, 階層) Then
                    空のフォルダを削除するs(path, 階層 + 1, bg.Folder単位)
                End If
                bg.NextFolder()
            Next
            Dim f() As String = System.IO.Directory.GetFileSystemEntries(folder)
            If f.Length = 0 Then ' ファイルやサブフォルダが存在しない
                If 元フォルダにもない(folder) Then
                    MsgOut("[✖□削除] " + folder)
                    System.IO.Directory.Delete(folder)
                End If
            End If
        Catch ex As Exception
            ErrorMsg(ex.Message, "空フォルダ削除")
        End Try
    End Sub

    ''' <summary>
    ''' The relative path is built from the destination root and resolved under the source root,
    ''' mirroring the copy walk.
    ''' </summary>
    Private Function 元フォルダにもない(先フォルダ As String) As Boolean
        Dim 相対folder As String = 先相対管理.Get相対path(先フォルダ)
        Dim 元folder As String = 元相対管理.Get絶対path(相対folder)
        Return Not System.IO.Directory.Exists(元folder)
    End Function

    ''' <summary>
    ''' Logged deletion that follows the user's recycle-bin setting; the two-argument overload is
    ''' used directly for backups and placeholders, where deletion is always permanent.
    ''' </summary>
    Private Sub ファイル削除(filePath As String)
        MsgOut("[✖削除] " + filePath)
        ファイル削除(filePath, G_ごみ箱に削除したファイルを残さない)
    End Sub
    ''' <summary>
    ''' Errors are logged and swallowed so a single undeletable file does not stop the pass.
    ''' </summary>
    Private Sub ファイル削除(filePath As String, 完全削除指示 As Boolean)
        Try
            Dim ro As RecycleOption
            If 完全削除指示 Then
                ro = RecycleOption.DeletePermanently
            Else
                ro = RecycleOption.SendToRecycleBin
            End If
            My.Computer.FileSystem.DeleteFile(filePath, UIOption.OnlyErrorDialogs, ro)
        Catch ex As Exception
            ErrorMsg(filePath + vbCrLf + ex.Message, "Delete Error")
        End Try
    End Sub

    ''' <summary>
    ''' Val reads the leading number and the last character picks the unit. "10M" gives 10 × 1024 ×
    ''' 1024 = 10485760; "500" gives 500; an empty string gives 0.
    ''' </summary>
    Private Function GetSize(sizstr As String) As Long
        Dim size As Long = Val(sizstr)
        Select Case Right(sizstr, 1).ToUpper
            Case "K"
                Return size * 1024
            Case "M"
                Return size * 1024 * 1024
            Case "G"
                Return size * 1024 * 1024 * 1024
            Case Else
                Return size
        End Select
    End Function

    ''' <summary>
    ''' Folder filter: name exclusion by name and depth, the selection list at depth 1 only, and the
    ''' System attribute. The copy walk, the deletion walk and the empty-folder walk all use it, so
    ''' they see the same set of folders.
    ''' </summary>
    Private Function フォルダ該当検査(対象path As String, 階層 As Integer) As Boolean
        If G_除外する Then
            If 除外指定.該当検査(System.IO.Path.GetFileName(対象path), 階層) Then Return False
        End If
        If G_選抜する AndAlso 階層 = 1 Then
            If Not G_選抜.exists(System.IO.Path.GetFileName(対象path)) Then Return False
        End If
        If システムフォルダである(対象path) Then
            MsgOut("[！システムフォルダ除外]" + 対象path)
            Return False
        End If
        Return True
    End Function

    Private Function システムフォルダである(path As String) As Boolean
        Dim di As New System.IO.DirectoryInfo(path)
        If (di.Attributes And System.IO.FileAttributes.System) = System.IO.FileAttributes.System Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Function システムファイルである(path As String) As Boolean
        Dim attr As System.IO.FileAttributes = System.IO.File.GetAttributes(path)
        Return (attr And System.IO.FileAttributes.System) = System.IO.FileAttributes.System
    End Function

    ''' <summary>
    ''' File filter: unlike folders, files are not checked against the exclusion list, only against
    ''' the selection list at depth 1 and the System attribute.
    ''' </summary>
    Private Function ファイル該当検査(対象path As String, 階層 As Integer) As Boolean
        If G_選抜する AndAlso 階層 = 1 Then
            If Not G_選抜.exists(System.IO.Path.GetFileName(対象path)) Then Return False
        End If
        If システムファイルである(対象path) Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Errors are reported as log lines with a beep rather than dialogs, so the worker keeps
    ''' running.
    ''' </summary>
    Private Sub ErrorMsg(msg As String, title As String)
        Beep()
        MsgOut("　[失敗:" + title + "] " + msg)
    End Sub

    ''' <summary>
    ''' These helpers send a BGN_ code as the first argument in place of a percentage, with the
    ''' payload as the user state.
    ''' </summary>
    Public Sub MsgOut(msg As String)
        ReportProgress(BGN_MsgOut, msg)
    End Sub
    Private Sub 処理内容表示(msg As String)
        ReportProgress(BGN_処理内容表示, msg)
    End Sub
    Private Sub プログレスバー設定(v As Integer)
        ReportProgress(BGN_プログレスバー設定, v)
    End Sub

    Private PGvalue As Integer
    ''' <summary>
    ''' PGvalue is reset so the next walk's top-level プログレスバー処理 starts at zero.
    ''' </summary>
    Private Sub プログレスバー初期化(fc As Color)
        PGvalue = 0
        ReportProgress(BGN_プログレスバー初期化, fc)
    End Sub
    Private Sub ReportProgress(i As Integer, us As Object)
        BgWorker.ReportProgress(i, us)
    End Sub

    ''' <summary>
    ''' Example: 3725 seconds gives "処理時間=1時間2分5秒"; a zero hour or minute part is left out, but
    ''' seconds are always shown.
    ''' </summary>
    Private Function 処理時間表現(処理時間 As System.TimeSpan) As String
        Dim 処理時間時 As Integer = Int(処理時間.TotalHours)
        Dim 処理時間分 As Integer = 処理時間.Minutes
        Dim 時間表現 As New Text.StringBuilder
        時間表現.Append("処理時間=")
        If 処理時間時 > 0 Then
            時間表現.Append(処理時間時 & "時間")
        End If
        If 処理時間分 > 0 Then
            時間表現.Append(処理時間分 & "分")
        End If
        時間表現.Append(処理時間.Seconds & "秒")
        Return 時間表現.ToString
    End Function


    ''' <summary>
    ''' Snapshot of one source file: its relative and destination paths, size, the three timestamps
    ''' and the chosen mode. It reads the module's mappers and thresholds, so it must be built after
    ''' 基本登録 and the size parsing in 複写処理.
    ''' </summary>
    Class File情報
        Public 元path As String
        Public 相対path As String
        Public 新先path As String
        Public FileSize As Long
        Public 更新日 As Date
        Public 作成日 As Date
        Public アクセス日 As Date
        Public 日付表記 As String
        Public 短切する As Boolean

        ''' <summary>
        ''' The destination name is final once this constructor returns; copying, existence checks
        ''' and date setting all rely on 新先path.
        ''' </summary>
        Public Sub New(s元path As String)
            元path = s元path
            相対path = 元相対管理.Get相対path(元path)
            新先path = 先相対管理.Get絶対path(相対path)
            Dim fi As New System.IO.FileInfo(元path)
            With fi
                FileSize = .Length
                更新日 = .LastWriteTime
                作成日 = .CreationTime
                アクセス日 = .LastAccessTime
            End With
            日付表記 = "(" + 更新日.ToString("yyyy/MM/dd") + ") "
            ' A shortcut is made only when the file is strictly larger than 短切size. The size goes
            ' before the extension and ".lnk" after it, e.g. "a.mp4" becomes "a (1.46GB).mp4.lnk".
            If G_短切COPYする AndAlso FileSize > 短切size Then
                短切する = True
                新先path = 短切filePath(新先path, FileSize)
            Else
                短切する = False
            End If
            ' In 空虚 mode the size and ".txt" are added to whatever path was built above.
            If G_空虚COPYする Then
                新先path = 空虚filePath(新先path, FileSize)
            End If
        End Sub

    End Class
    ''' <summary>
    ''' Recognises a name of the form "stem (size…B).ext". サイズ除去名 keeps the input when no tag is
    ''' found; for "a (1.46GB).mp4", fn1 = "a (1.46GB)", the last " (" is at index 1, giving
    ''' "a.mp4".
    ''' </summary>
    Class サイズ付加名調査
        Public サイズ除去名 As String
        Public サイズ付加名である As Boolean
        Public Sub New(filename As String)
            サイズ除去名 = filename
            サイズ付加名である = False
            Dim fn1 As String = System.IO.Path.GetFileNameWithoutExtension(filename)
            If Microsoft.VisualBasic.Right(fn1, 2) <> "B)" Then Exit Sub
            Dim point1 As Integer = fn1.LastIndexOf(" (")
            If point1 < 0 Then Exit Sub
            サイズ付加名である = True
            サイズ除去名 = fn1.Substring(0, point1) + System.IO.Path.GetExtension(filename)
            Exit Sub
        End Sub
    End Class

    ''' <summary>
    ''' Size index of the destination tree. A size seen once maps to its relative path; a size seen
    ''' again maps to "", so ambiguous sizes never match.
    ''' </summary>
    Class C適用準備
        Private FolderPath As String
        Private SizeDic As New Dictionary(Of Long, String)
        Private SpathPoint As Integer

        Public Sub New(meForm As Form1)
        End Sub

        ''' <summary>
        ''' Clears the index and computes the 1-based start of the relative part with the same rule
        ''' as 基本登録, then fills it over the whole bar.
        ''' </summary>
        Public Sub 準備(folpath As String)
            FolderPath = folpath
            SizeDic.Clear()
            If Microsoft.VisualBasic.Right(folpath, 1) = "\" Then
                SpathPoint = FolderPath.Length + 1
            Else
                SpathPoint = FolderPath.Length + 2
            End If
            プログレスバー初期化(Color.LightPink)
            FolderRtn1(folpath, BarMaxValue)
        End Sub

        ''' <summary>
        ''' Recursive walk with no filters and no exception handling of its own; subfolders come
        ''' before files.
        ''' </summary>
        Public Sub FolderRtn1(FolderPath As String, bar刻み枠 As Integer)
            Dim folderList() As String = System.IO.Directory.GetDirectories(FolderPath)
            Dim fileList() As String = System.IO.Directory.GetFiles(FolderPath)
            Dim bp As New プログレスバー処理(bar刻み枠, folderList.Length, fileList.Length)
            For i = 0 To folderList.Length - 1
                If 中断指示 Then Exit Sub
                FolderRtn1(folderList(i), bp.Folder単位)
                bp.NextFolder()
            Next
            For i = 0 To fileList.Length - 1
                If 中断指示 Then Exit Sub
                Dim path As String = fileList(i)
                Dim RPath As String = Microsoft.VisualBasic.Mid(path, SpathPoint)
                Dim fi As New System.IO.FileInfo(path)
                Dim size As Long = fi.Length
                ' A second file of the same size marks the entry ambiguous instead of removing it,
                ' so a third file of that size is also treated as a duplicate.
                If SizeDic.ContainsKey(size) Then
                    SizeDic(size) = ""
                Else
                    SizeDic.Add(size, RPath)
                End If
                bp.NextFile()
            Next
        End Sub

        ''' <summary>
        ''' Returns the absolute path for a size held by exactly one file, otherwise "".
        ''' </summary>
        Public Function SizeToPath(size As Long) As String
            If SizeDic.ContainsKey(size) Then
                Dim relativePath = SizeDic(size)
                If Not relativePath = "" Then
                    Return System.IO.Path.Combine(FolderPath, relativePath)
                End If
            End If
            Return ""
        End Function

        Public Sub ReMove(size As Long)
            SizeDic.Remove(size)
        End Sub


    End Class

    ''' <summary>
    ''' Splits a folder's share of the bar among its entries, with each subfolder weighing 15 files.
    ''' </summary>
    Class プログレスバー処理
        Public Folder単位 As Integer
        Private 単位 As Integer
        Private pv As Integer

        ''' <summary>
        ''' Starts from the shared PGvalue. Example: a span of 100000 with 3 folders and 5 files
        ''' gives divisor 50, 単位 2000 and Folder単位 30000, and 3 × 30000 + 5 × 2000 = 100000. A
        ''' divisor larger than the span truncates 単位 to 0, and an empty folder leaves both units at
        ''' 0, so the bar does not move.
        ''' </summary>
        Public Sub New(刻み枠 As Integer, folder数 As Integer, file数 As Integer)
            pv = PGvalue
            Dim divisor As Integer = folder数 * 15 + file数
            If divisor > 0 Then
                単位 = Int(刻み枠 / divisor)
                Folder単位 = 単位 * 15
            End If
        End Sub

        ''' <summary>
        ''' Advances by the folder's whole share after its recursion returns, jumping past whatever
        ''' the child reported. Values at or above BarMaxValue are not sent.
        ''' </summary>
        Public Sub NextFolder()
            pv += Folder単位
            If pv < BarMaxValue Then
                PGvalue = pv
                プログレスバー設定(PGvalue)
            End If
        End Sub

        Public Sub NextFile()
            pv += 単位
            If pv < BarMaxValue Then
                PGvalue = pv
                プログレスバー設定(PGvalue)
            End If
        End Sub

    End Class

    ''' <summary>
    ''' Converts between absolute paths under one root and root-relative paths.
    ''' </summary>
    Class 転送先の相対フォルダ管理
        Private MidPoint As Integer
        Private Kpath As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' MidPoint is the 1-based position just after the root and its separator: for "C:\a"
        ''' (length 4) and for "C:\a\" (length 5) it is 6, so Mid("C:\a\b\c.txt", 6) = "b\c.txt".
        ''' </summary>
        Public Sub 基本登録(基本フォルダ As String)
            Kpath = 基本フォルダ
            If Microsoft.VisualBasic.Right(基本フォルダ, 1) = "\" Then
                MidPoint = 基本フォルダ.Length + 1
            Else
                MidPoint = 基本フォルダ.Length + 2
            End If
        End Sub

        ''' <summary>
        ''' The root itself yields "", and Get絶対path then returns the root, which is how the top
        ''' folder maps onto the other root.
        ''' </summary>
        Public Function Get相対path(path As String) As String
            Return Microsoft.VisualBasic.Mid(path, MidPoint)
        End Function

        Public Function Get絶対path(相対path As String) As String
            Return System.IO.Path.Combine(Kpath, 相対path)
        End Function

    End Class

    '.NET ショートカットを作成
    Public Function Makeショートカットファイル(ショートカットのパス As String, ショートカットのリンク先 As String, パラメータ As String, 作業フォルダ As String) As String
        ' Creates a shortcut file through late-bound COM calls. It returns "" on success and the
        ' exception message on failure, which 短切copy checks to fall back to an empty file.
        Dim objT As Type
        Dim objInstance As Object
        Dim objShortcut As Object
        Try
            objT = System.Type.GetTypeFromCLSID(New Guid("72C24DD5-D70A-438B-8A42-98424B88AFB8"))
            'Shell オブジェクトを作成
            objInstance = Activator.CreateInstance(objT)
            'ショートカットのオブジェクトを作成
            objShortcut = objT.InvokeMember("CreateShortcut", System.Reflection.BindingFlags.InvokeMethod, Nothing, objInstance, New Object() {ショートカットのパス})
            'ショートカットのリンク先を設定
            objT.InvokeMember("TargetPath", System.Reflection.BindingFlags.SetProperty, Nothing, objShortcut, New Object() {ショートカットのリンク先})
            'ショートカットのパラメータを設定
            objT.InvokeMember("Arguments", System.Reflection.BindingFlags.SetProperty, Nothing, objShortcut, New Object() {パラメータ})
            'ショートカットの作業フォルダを設定
            objT.InvokeMember("WorkingDirectory", System.Reflection.BindingFlags.SetProperty, Nothing, objShortcut, New Object() {作業フォルダ})
            'ショートカットの保存
            objT.InvokeMember("Save", System.Reflection.BindingFlags.InvokeMethod, Nothing, objShortcut, Nothing)
            '使用したCOMオブジェクトを開放
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(objShortcut)
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(objInstance)
        Catch ex As Exception
            Return ex.Message
        End Try
        Return ""
    End Function


End Module
