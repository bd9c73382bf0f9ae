' Holds the program's global copy options and helpers around them: a store of named option sets,
' file-name filters, drive volume-label paths, power-off calls, form placement and small file and
' shell helpers. C_設定2.load reads a settings file into a dictionary, G取得 copies one named set into
' the G_ fields and into 除外指定, and G保存 or 登録 packs those fields back into one tab-separated line
' and marks the store changed so that save writes the file. C_選抜.read reads G_対象指定文字列, so that
' field must be set before it is called. 枠を画面内に収める records its last shift in module fields, which
' 枠移動後マウス位置を修正する then applies to the mouse cursor.
Imports System.Runtime.InteropServices
Imports System.Text

Module Module1
#Region "触確認"
    Public G_設定名 As String = ""
    Public G_連続処理名 As String = ""
    ''' <summary>
    ''' Set to one of the C_終了動作 codes that follow; the codes are single letters.
    ''' </summary>
    Public G_終了動作種別 As String = ""
    Public Const C_終了動作_閉じる As String = "C"
    Public Const C_終了動作_スタンバイ As String = "S"
    Public Const C_終了動作_休止 As String = "Z"
    Public Const C_終了動作_シャットダウン As String = "D"

    Public G_元フォルダ As String = ""
    Public G_先フォルダ As String = ""
    Public G_削除指示 As Boolean = False
    Public G_ごみ箱に削除したファイルを残さない As Boolean = False


    '旧文字列方式''''''''''''''''''''''''
    Public G_除外する As Boolean = False
    ''' <summary>
    ''' Encoded form of an exclusion rule; the C除外指定 constructor fills it with "111★" from the
    ''' default values.
    ''' </summary>
    Public G_除外指定文字列 As String = ""
    '新指定方式''''''''''''''''''''''''''''
    Public 除外指定 As New C除外指定
    Enum N除外位置
        先頭
        末尾
    End Enum
    Enum N除外該当
        である
        でない
    End Enum
    ''' <summary>
    ''' An exclusion rule as four parts: directory level, position, match mode and marker text.
    ''' From指定文字列 and To指定文字列 convert it to and from the one-line form kept in the settings file.
    ''' </summary>
    Public Class C除外指定
        Public 指定階層 As Int32 = 1 '-1無効 0無制限 1その他指定値
        Public 位置 As Int32 = 1  '0:先頭 1:末尾
        Public 検査文字 As String = "★"
        Public 該当 As Int32 = 1  '0:である 1:でない
        Sub New()
            G_除外指定文字列 = To指定文字列()
        End Sub
        ''' <summary>
        ''' Returns False at once when a level above 0 is set and differs from 検査階層, so 0 applies
        ''' the rule at every level. Example with marker "★", position 末尾 and mode でない: "a★" matches
        ''' the marker and gives False, while "b" gives True.
        ''' </summary>
        Public Function 該当検査(ファイル名 As String, 検査階層 As Int32) As Boolean
            If Me.指定階層 > 0 AndAlso Me.指定階層 <> 検査階層 Then Return False

            Dim 検査文字該当 As Boolean = False
            Select Case Module1.除外指定.位置
                Case N除外位置.先頭
                    '先頭一致
                    If Mid(ファイル名, 1, Me.検査文字.Length) = 検査文字 Then 検査文字該当 = True
                Case N除外位置.末尾
                    '末尾一致
                    If Right(ファイル名, 検査文字.Length) = 検査文字 Then 検査文字該当 = True
            End Select
            Select Case Me.該当
                Case N除外該当.である
                    Return 検査文字該当
                Case N除外該当.でない
                    Return Not 検査文字該当
            End Select
            Return False
        End Function
        ''' <summary>
        ''' Each of the first three characters is read as one digit, so "011★" gives level 0,
        ''' position 1 (末尾), mode 1 (でない) and marker "★". Position and mode are then capped at 1 so
        ''' they stay within the two enum values.
        ''' </summary>
        Public Sub From指定文字列(指定文字列 As String)
            Me.指定階層 = Val(Mid(指定文字列, 1, 1))
            Me.位置 = Val(Mid(指定文字列, 2, 1))
            Me.該当 = Val(Mid(指定文字列, 3, 1))
            Me.検査文字 = Mid(指定文字列, 4)

            Me.位置 = Math.Min(Me.位置, 1)
            Me.該当 = Math.Min(Me.該当, 1)
        End Sub
        Public Function To指定文字列() As String
            Return Me.指定階層 & Me.位置 & Me.該当 & Me.検査文字
        End Function
    End Class
    '新指定方式終
    Public G_選抜する As Boolean = False
    Public G_対象指定文字列 As String = ""
    Public G_選抜 As New C_選抜
    ''' <summary>
    ''' Builds a lower-case list of selected names from G_対象指定文字列, so that exists can test names
    ''' without regard to case.
    ''' </summary>
    Public Class C_選抜
        Private Sfiles As New List(Of String)
        ''' <summary>
        ''' Splits the list on "|" and trims each entry. An entry containing "*" is expanded against
        ''' the top level of folderPath, matching both files and folders. Any other entry is stored
        ''' literally. Example: "*.txt | Data" with a.TXT in the folder gives {"a.txt", "data"}. The
        ''' list is cleared on each call.
        ''' </summary>
        Public Sub read(folderPath As String)
            Sfiles.Clear()
            Dim names() As String = Split(G_対象指定文字列, "|")
            For Each name As String In names
                name = Trim(name)
                If name.Contains("*") Then
                    Dim files() As String = System.IO.Directory.GetFiles(folderPath, name)
                    For Each sf As String In files
                        Me.Sfiles.Add(System.IO.Path.GetFileName(sf).ToLower)
                    Next
                    'forder
                    files = System.IO.Directory.GetDirectories(folderPath, name)
                    For Each sf As String In files
                        Me.Sfiles.Add(System.IO.Path.GetFileName(sf).ToLower)
                    Next
                Else
                    Me.Sfiles.Add(Trim(name).ToLower)
                End If
            Next
        End Sub
        Public Function exists(fileName As String) As Boolean
            Return Me.Sfiles.Contains(fileName.ToLower)
        End Function
    End Class

    Public G_適用COPYする As Boolean = False
    Public G_適用サイズ As String = "10M"
    ''' <summary>
    ''' Stored as text and parsed elsewhere; the size fields here are kept as strings such as "10M".
    ''' </summary>
    Public G_通常のフォルダ参照 As Boolean = False 'Shift参照 false
    Public G_短切COPYする As Boolean = False    'ad
    Public G_短切サイズ As String = "1M"
    Public G_空虚COPYする As Boolean = False    'ad
    Public G_フォルダのみの空虚COPY As Boolean = False    'ad



    Public G_進行状況ダイアログを表示しない As Boolean = False

    Public G_設定変更した As Boolean = False

    Public G_即実行指令 As Boolean = False
    ''' <summary>
    ''' Used only through its Shared fields, as a static holder for settings passed in at startup.
    ''' </summary>
    Public Structure 設定起動
        Public Shared 設定起動指令 As Boolean = False
        Public Shared 設定名リスト As String = ""
    End Structure

#End Region

#Region "設定"
    Public 設定2 As New C_設定2
    ''' <summary>
    ''' Each settings file line is a set name, a tab, then 14 tab-separated fields in 設定N order.
    ''' 更新あり stays False after load and becomes True only through G保存 or 削除.
    ''' </summary>
    Public Class C_設定2
        Public 設定filePath As String = ""
        Private SetData As New Dictionary(Of String, String)
        ''' <summary>
        ''' Index of the last field, 14 fields in total, so it equals 設定N.count - 1 and sizes the
        ''' array in G保存.
        ''' </summary>
        Private Const 設定N_max As Int32 = 13
        Public Enum 設定N
            元フォルダ = 0
            先フォルダ
            適用COPYする
            適用サイズ
            削除指示
            ごみ箱に削除したファイルを残さない
            除外する
            除外指定文字列
            選抜する
            対象指定文字列
            短切COPYする    'ad
            短切サイズ
            空虚COPYする    'ad
            フォルダのみの空虚COPY
            count
        End Enum
        Public Function 設定集合名() As String
            Return System.IO.Path.GetFileNameWithoutExtension(Me.設定filePath)
        End Function
        Private 更新あり As Boolean
        ''' <summary>
        ''' TextRead returns "" on any read failure, which leaves an empty store. Each non-empty
        ''' line is split at its first tab only, so the value keeps its own tabs. A repeated set
        ''' name keeps the later line.
        ''' </summary>
        Public Sub load(path As String)
            Me.設定filePath = path
            Me.更新あり = False
            Me.SetData.Clear()
            Dim text As String = TextRead(path)
            Dim s() As String = Split(text, vbCrLf)
            For i As Int32 = 0 To s.Length - 1
                Dim line As String = s(i)
                If line <> "" Then
                    Dim d As New Split2(line, vbTab)
                    Dim 設定名 As String = d.前半()
                    SetData(設定名) = d.後半
                End If
            Next
        End Sub
        Public Sub save()
            If Me.更新あり = False Then Exit Sub
            Write(Me.設定filePath)
        End Sub
        ''' <summary>
        ''' Writes every set in dictionary key order as name, tab, fields, CRLF, which is the format
        ''' load expects.
        ''' </summary>
        Public Sub Write(path As String)
            Dim sb As New StringBuilder
            For Each 設定名 As String In Me.SetData.Keys
                Dim 設定内容 As String = Me.SetData(設定名)
                sb.Append(設定名 & vbTab & 設定内容 & vbCrLf)
            Next
            TextWrite(path, sb.ToString)

        End Sub
        ''' <summary>
        ''' G_設定名 is changed before parsing, even if parsing fails. A line with fewer than 14 fields
        ''' throws on the first missing index. Fields read before that point keep their new values,
        ''' and the catch resets only the delete and short or empty copy flags before returning
        ''' False.
        ''' </summary>
        Public Function G取得(設定名) As Boolean
            If Me.SetData.ContainsKey(設定名) = False Then Return False
            G_設定名 = 設定名
            Dim setStr As String = Me.SetData(設定名)
            Dim s() As String = Split(setStr, vbTab)
            Try
                G_元フォルダ = s(C_設定2.設定N.元フォルダ)
                G_先フォルダ = s(C_設定2.設定N.先フォルダ)
                G_適用COPYする = ToBool(s(C_設定2.設定N.適用COPYする))
                G_適用サイズ = s(C_設定2.設定N.適用サイズ)

                G_削除指示 = ToBool(s(C_設定2.設定N.削除指示))
                G_ごみ箱に削除したファイルを残さない = ToBool(s(C_設定2.設定N.ごみ箱に削除したファイルを残さない))

                G_選抜する = ToBool(s(C_設定2.設定N.選抜する))
                G_対象指定文字列 = s(C_設定2.設定N.対象指定文字列)

                G_除外する = ToBool(s(C_設定2.設定N.除外する))
                除外指定.From指定文字列(s(C_設定2.設定N.除外指定文字列))


                G_短切COPYする = ToBool(s(C_設定2.設定N.短切COPYする))    'ad
                G_短切サイズ = s(C_設定2.設定N.短切サイズ)
                G_空虚COPYする = ToBool(s(C_設定2.設定N.空虚COPYする))    'ad
                G_フォルダのみの空虚COPY = ToBool(s(C_設定2.設定N.フォルダのみの空虚COPY))

                Return True
            Catch ex As Exception
                G_削除指示 = False
                G_ごみ箱に削除したファイルを残さない = False
                G_短切COPYする = False
                G_空虚COPYする = False
                G_フォルダのみの空虚COPY = False
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Packs the current G_ fields into field order, joins them with tabs, and stores the
        ''' result under G_設定名, replacing any set with that name. Booleans are written as "True" or
        ''' "False", which ToBool reads back.
        ''' </summary>
        Public Sub G保存()
            Dim st(設定N_max) As String
            st(C_設定2.設定N.元フォルダ) = G_元フォルダ
            st(C_設定2.設定N.先フォルダ) = G_先フォルダ
            st(C_設定2.設定N.適用COPYする) = G_適用COPYする.ToString
            st(C_設定2.設定N.適用サイズ) = G_適用サイズ

            st(C_設定2.設定N.削除指示) = G_削除指示.ToString
            st(C_設定2.設定N.ごみ箱に削除したファイルを残さない) = G_ごみ箱に削除したファイルを残さない.ToString
            st(C_設定2.設定N.選抜する) = G_選抜する.ToString()
            st(C_設定2.設定N.対象指定文字列) = G_対象指定文字列

            st(C_設定2.設定N.除外する) = G_除外する.ToString
            st(C_設定2.設定N.除外指定文字列) = 除外指定.To指定文字列()


            st(C_設定2.設定N.短切COPYする) = G_短切COPYする.ToString
            st(C_設定2.設定N.短切サイズ) = G_短切サイズ
            st(C_設定2.設定N.空虚COPYする) = G_空虚COPYする.ToString
            st(C_設定2.設定N.フォルダのみの空虚COPY) = G_フォルダのみの空虚COPY.ToString

            Dim sb As New StringBuilder
            For i As Int32 = 0 To 設定N_max
                If i > 0 Then sb.Append(vbTab)
                sb.Append(st(i))
            Next
            SetData(G_設定名) = sb.ToString
            Me.更新あり = True
        End Sub
        Public Function Exist(設定名) As Boolean
            Return SetData.ContainsKey(設定名)
        End Function
        Public Function GetNames() As List(Of String)
            Dim ss As New List(Of String)
            For Each s As String In Me.SetData.Keys
                ss.Add(s)
            Next
            Return ss
        End Function
        ''' <summary>
        ''' Saves the current option values as a set under a new or existing name.
        ''' </summary>
        Public Sub 登録(設定名)
            G_設定名 = 設定名
            G保存()
        End Sub
        ''' <summary>
        ''' Dictionary.Remove returns False for a missing name without throwing. The store is marked
        ''' changed even when nothing was removed.
        ''' </summary>
        Public Sub 削除(設定名 As String)
            Try
                Me.SetData.Remove(設定名)
            Catch ex As Exception
                Beep()
            End Try

            Me.更新あり = True
        End Sub
    End Class

    ''' <summary>
    ''' Splits text at the first occurrence of a separator. For example "name\tA\tB" gives "name"
    ''' and "A\tB". Text with no separator gives the whole text and "".
    ''' </summary>
    Public Class Split2
        Private s0 As String
        Private s1 As String
        Public 区切りが在った As Boolean
        Public Sub New(text As String, 区切文字 As String)
            Dim p As Int32 = text.IndexOf(区切文字)
            If p >= 0 Then
                s0 = text.Substring(0, p)
                s1 = text.Substring(p + Len(区切文字))
                区切りが在った = True
            Else
                s0 = text
                s1 = ""
                区切りが在った = False
            End If
        End Sub
        Public Function 前半() As String
            Return Me.s0
        End Function
        Public Function 後半() As String
            Return Me.s1
        End Function
    End Class

#End Region

#Region "ファイル属性"
    ''' <summary>
    ''' Returns False for hidden or system items and True otherwise. GetAttributes throws for a
    ''' missing path, and that exception reaches the caller.
    ''' </summary>
    Public Function ファイル属性調査(path As String) As Boolean
        Dim 属性 As System.IO.FileAttributes = System.IO.File.GetAttributes(path)
        If (属性 And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then Return False
        If (属性 And System.IO.FileAttributes.System) = System.IO.FileAttributes.System Then Return False
        Return True
    End Function
#End Region

#Region "フォルダ・ボリューム名"
    ''' <summary>
    ''' A label-form path is converted first. An unknown label becomes "", which fails the Exists
    ''' test, so nothing is opened.
    ''' </summary>
    Public Sub OpenFolder(folderPath As String)
        Cursor.Current = Cursors.WaitCursor
        folderPath = ボリューム名形式pathを通常pathに(folderPath)
        Try
            If System.IO.Directory.Exists(folderPath) Then Process.Start(folderPath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "ProcessStart")
        End Try
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Inverse of ボリューム名形式pathを通常pathに. Example: "E:\data" on a drive labelled "USB" gives
    ''' "[USB]:\data", because Mid(path, 2) keeps ":\data". An empty label or an error gives "".
    ''' </summary>
    Public Function パス名をボリューム名形式に(path As String) As String
        Try
            Dim root As String = System.IO.Path.GetPathRoot(path)
            Dim ボリューム名 As String = ドライブ番号からボリューム名(root)
            If ボリューム名 <> "" Then Return "[" & ボリューム名 & "]" & Mid(path, 2)
        Catch ex As Exception
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' "[USB]:\data" finds "]:\" at 5, so the label is "USB". With the drive "E:\" it returns
    ''' "E:\data". Drive-letter, UNC and rooted paths ("\…", or "/…" where that is the separator) are returned unchanged, and an unknown label gives "".
    ''' </summary>
    Public Function ボリューム名形式pathを通常pathに(path As String) As String
        If 通常形式pathである(path) Then Return path
        Dim ボリューム名 As String = ""
        If Mid(path, 1, 1) = "[" Then
            Dim p As Int32 = InStr(path, "]:\")
            If p > 0 Then
                ボリューム名 = Mid(path, 2, p - 2)
                Dim ドライブ As String = ボリューム名からドライブ番号(ボリューム名)
                If ドライブ <> "" Then Return ドライブ & Mid(path, p + 3)
            End If
        End If
        Return ""
    End Function
    ''' <summary>
    ''' True for a drive letter followed by ":\", or for a leading "\" or platform separator.
    ''' Label-form paths starting with "[" give False.
    ''' </summary>
    Public Function 通常形式pathである(path As String) As Boolean
        If Mid(path, 2, 2) = ":\" Then
            Dim ドライブ文字 As Char = Mid(path, 1, 1).ToUpper
            If ドライブ文字 >= "A" AndAlso ドライブ文字 <= "Z" Then Return True
        ElseIf Left(path, 1) = "\" OrElse Left(path, 1) = IO.Path.DirectorySeparatorChar Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns the root, such as "E:\", of the first ready drive whose label matches exactly,
    ''' including case. Drives that throw while being queried are skipped, and no match gives "".
    ''' </summary>
    Public Function ボリューム名からドライブ番号(ボリューム名 As String) As String
        Try
            Dim drives() As String = System.IO.Directory.GetLogicalDrives()
            For Each drive As String In drives
                Try
                    Dim info As New System.IO.DriveInfo(drive)
                    If info.IsReady Then
                        If info.VolumeLabel = ボリューム名 Then Return drive
                    End If
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' A drive that is not ready or does not exist throws while its label is read, which gives "".
    ''' </summary>
    Public Function ドライブ番号からボリューム名(ドライブ番号 As String) As String
        Try
            Dim info As New System.IO.DriveInfo(ドライブ番号)
            Return info.VolumeLabel
        Catch ex As Exception
            Return ""
        End Try
    End Function
#End Region

#Region "ExitWindowsEx"
    <DllImport("user32.dll", SetLastError:=True)>
    Public Function ExitWindowsEx(ByVal uFlags As ExitWindows, ByVal dwReason As Int32) As Boolean
    End Function

    ''' <summary>
    ''' Flag values that can be combined with Or in the uFlags argument.
    ''' </summary>
    Public Enum ExitWindows
        EWX_LOGOFF = &H0& 'ログオフ
        EWX_SHUTDOWN = &H1& 'シャットダウン
        EWX_REBOOT = &H2& '再起動
        EWX_POWEROFF = &H8& '電源オフ(windows 2000-)
        EWX_RESTARTAPPS = &H40& '再起動(Windows 95-Me,98-Me:"ログオフ後に再起動と同じ)
        EWX_FORCE = &H4& '終了可否ダイアログ表示せず処理(強制)
        EWX_FORCEIFHUNG = &H10& '応答なしプログラムを強制終了(Windows 2000-)
    End Enum

    <DllImport("kernel32.dll")>
    Private Function GetCurrentProcess() As IntPtr
    End Function
    <DllImport("advapi32.dll", SetLastError:=True)>
    Public Function OpenProcessToken(ByVal ProcessHandle As IntPtr, ByVal DesiredAccess As Integer, ByRef TokenHandle As IntPtr) As Boolean
    End Function
    <DllImport("advapi32.dll", _
            CharSet:=CharSet.Auto, _
            SetLastError:=True)>
    Public Function LookupPrivilegeValue( _
            ByVal lpSystemName As String, _
            ByVal lpName As String, _
            ByRef lpLuid As Long) _
            As Boolean
    End Function
    <DllImport("advapi32.dll", SetLastError:=True)>
    Private Function AdjustTokenPrivileges( _
            ByVal TokenHandle As IntPtr, _
            ByVal DisableAllPrivileges As Boolean, _
            ByRef NewState As TOKEN_PRIVILEGES, _
            ByVal BufferLength As Integer, _
            ByVal PreviousState As IntPtr, _
            ByVal ReturnLength As IntPtr) As Boolean
    End Function
    ''' <summary>
    ''' Pack 1 with a single LUID and attribute pair, so the layout is the count, then the 64-bit
    ''' LUID, then the attributes, as one entry of the native structure.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)>
    Private Structure TOKEN_PRIVILEGES
        Public PrivilegeCount As Integer
        Public Luid As Long
        Public Attributes As Integer
    End Structure

    Public Sub スタンバイする()
        ' The two False arguments request a non-forced suspend with wake events left enabled;
        ' 休止状態にする does the same for hibernation.
        Application.SetSuspendState(PowerState.Suspend, False, False)
    End Sub

    Public Sub 休止状態にする()
        Application.SetSuspendState(PowerState.Hibernate, False, False)
    End Sub

    ''' <summary>
    ''' The shutdown privilege is enabled on this process's token before the power-off request,
    ''' because a shutdown request needs that privilege.
    ''' </summary>
    Public Sub シャットダウンする()
        AdjustToken()
        ExitWindowsEx(ExitWindows.EWX_POWEROFF, 0)
    End Sub

    ''' <summary>
    ''' Opens this process's token, looks up the LUID of SeShutdownPrivilege, and enables that
    ''' single privilege. It runs only on the NT platform, which has token privileges.
    ''' </summary>
    Public Sub AdjustToken()
        'get a handle for this application
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Exit Sub
        Dim hToken As IntPtr
        OpenProcessToken(GetCurrentProcess(), &H20 Or &H8, hToken)

        Dim tp As TOKEN_PRIVILEGES
        tp = New TOKEN_PRIVILEGES

        'set the shutdown privilege attributes
        '(it is disabled by default)
        tp.Attributes = &H2
        tp.PrivilegeCount = 1
        LookupPrivilegeValue(Nothing, "SeShutdownPrivilege", tp.Luid)

        AdjustTokenPrivileges(hToken, False, tp, 0, IntPtr.Zero, IntPtr.Zero)
    End Sub

#End Region

#Region "Form配置"

    ''' <summary>
    ''' PointToClient(fm.Location).Y is minus the height of the title bar and top border.
    ''' Subtracting it turns a Y measured from the client top into one measured from the form
    ''' origin. Example: a 30-pixel title bar and Y 10 give 40, with X set to half the form width.
    ''' </summary>
    Public Sub Formをマウス位置に配置(ByVal fm As Form, クライアント領域上端からのY As Int32)
        Dim form原点からのクライアント領域上端Y As Int32 = クライアント領域上端からのY - fm.PointToClient(fm.Location).Y
        Formをマウス位置に配置(fm, New Point(CInt(fm.Size.Width * 0.5), form原点からのクライアント領域上端Y))
    End Sub
    ''' <summary>
    ''' Computes the control's centre relative to the form's top-left in screen terms. After placing
    ''' the form, it moves the cursor onto the control's centre, because clamping the form on screen
    ''' may have moved it away from the cursor.
    ''' </summary>
    Public Sub Formをマウス位置に配置(ByVal fm As Form, ByVal c As Control)
        Dim 相対point As Point = fm.PointToScreen(c.Location + New Size(c.Width * 0.5, c.Height * 0.5)) - fm.Location
        Formをマウス位置に配置(fm, 相対point)
        マウスカーソル位置指定(c)
    End Sub
    ''' <summary>
    ''' Places the form so the given offset from its top-left lies under the cursor, then pulls it
    ''' back inside the working area.
    ''' </summary>
    Public Sub Formをマウス位置に配置(fm As Form, 相対point As Point)
        Dim [to] As Point = Cursor.Position - 相対point
        fm.Location = [to]
        Formを画面内に収める(fm)
    End Sub
    Public Sub マウスカーソル位置指定(ByVal c As Control)
        Dim center As Point
        With c
            center.X = .Width / 2
            center.Y = .Height / 2
            center = .PointToScreen(center)
        End With
        マウスカーソル位置指定(center)
    End Sub
    Public Sub マウスカーソル位置指定(ByVal c As Control, 相対位置 As Point)
        Dim p As System.Drawing.Point = c.PointToScreen(相対位置)
        マウスカーソル位置指定(p)
    End Sub
    ''' <summary>
    ''' The cursor is hidden while it moves and shown again afterwards.
    ''' </summary>
    Public Sub マウスカーソル位置指定(位置 As Point)
        Cursor.Hide()
        Cursor.Position = 位置
        Cursor.Show()
    End Sub
    ''' <summary>
    ''' MyLocation is in myForm's client coordinates and is converted to screen coordinates before
    ''' clamping.
    ''' </summary>
    Public Sub 新Formを配置(myForm As Form, MyLocation As Point, newForm As Form)
        Dim 枠 As Rectangle
        枠.Size = newForm.Size
        枠.Location = myForm.PointToScreen(MyLocation)
        枠を画面内に収める(myForm, 枠) '画面内に収める
        newForm.Location = 枠.Location
    End Sub
    Public Sub 新Formを右横に配置(myForm As Form, newForm As Form)
        Dim 枠 As Rectangle
        枠.Size = newForm.Size
        枠.Location = myForm.Location
        枠.X += myForm.Width
        枠を画面内に収める(myForm, 枠) '画面内に収める
        newForm.Location = 枠.Location
    End Sub
    Public Sub 新Formを左横に配置(myForm As Form, newForm As Form)
        Dim 枠 As Rectangle
        枠.Size = newForm.Size
        枠.Location = myForm.Location
        枠.X -= newForm.Width
        枠を画面内に収める(myForm, 枠) '画面内に収める
        newForm.Location = 枠.Location
    End Sub
    Public Sub 新Formを下に配置(myForm As Form, newForm As Form)
        Dim 枠 As Rectangle
        枠.Size = newForm.Size
        枠.Location = myForm.Location
        枠.Y += myForm.Height
        枠を画面内に収める(myForm, 枠) '画面内に収める
        newForm.Location = 枠.Location
    End Sub
    Public Sub Formを画面内に収める(fm As Form)
        Dim 枠 As New Rectangle
        枠.Location = fm.Location
        枠.Size = fm.Size
        枠を画面内に収める(fm, 枠) '画面内に収める
        fm.Location = 枠.Location
    End Sub
    ''' <summary>
    ''' Shrinking the working area by the frame size gives the largest top-left that keeps the whole
    ''' frame visible. Example: area 0,0,1920,1040 with a 400x300 frame at 1700,900 gives limits
    ''' 1520,740, so the frame moves to 1520,740 and the recorded shift is (-180,-160). A frame
    ''' larger than the area ends up aligned with the area's right or bottom edge.
    ''' </summary>
    Public Sub 枠を画面内に収める(fm As Form, ByRef 枠 As Rectangle)
        Dim 画面 As Rectangle = Screen.GetWorkingArea(fm)
        画面.Size -= 枠.Size
        Dim lt As Point = 枠.Location
        枠.X = Math.Max(枠.X, 画面.X)
        枠.X = Math.Min(枠.X, 画面.X + 画面.Width)
        枠.Y = Math.Max(枠.Y, 画面.Y)
        枠.Y = Math.Min(枠.Y, 画面.Y + 画面.Height)
        WO_is枠変更 = (lt <> 枠.Location)
        WO_枠差異 = 枠.Location - lt
    End Sub
    Private WO_枠差異 As Point
    Private WO_is枠変更 As Boolean
    ''' <summary>
    ''' Moves the cursor by the shift from the most recent 枠を画面内に収める call, so it is only meaningful
    ''' right after that call.
    ''' </summary>
    Public Sub 枠移動後マウス位置を修正する()
        If WO_is枠変更 Then
            Dim p As Point = Cursor.Position + WO_枠差異
            マウスカーソル位置指定(p)
        End If
    End Sub
#End Region

#Region "ファイル名"
    ''' <summary>
    ''' Invalid file-name characters are joined with the listed extra characters. "\" becomes "￥",
    ''' and every other invalid character becomes its full-width form in the Japanese locale 1041.
    ''' For example "a:b?.txt" gives "a：b？.txt". A name with no invalid character is returned
    ''' unchanged.
    ''' </summary>
    Public Function 禁止文字を全角化(ByVal fileName As String) As String
        Dim invalidChars() As Char = IO.Path.GetInvalidFileNameChars().Union("""<>|:*?\/").ToArray()
        If fileName.IndexOfAny(invalidChars) < 0 Then Return fileName
        For i As Int32 = 1 To Len(fileName)
            Dim c As Char = Mid(fileName, i, 1)
            Dim e As String = ""
            Select Case c
                Case "\"c
                    e = "￥"
                Case Else
                    If Array.IndexOf(invalidChars, c) >= 0 Then e = StrConv(c, VbStrConv.Wide, 1041)
            End Select
            If e <> "" Then
                ' The Mid statement replaces exactly one character in place, so the positions of
                ' later characters stay valid during the loop.
                Mid(fileName, i, 1) = e
            End If
        Next
        Return fileName
    End Function
#End Region

#Region "TextWrite"
    ''' <summary>
    ''' Uses the system's default ANSI encoding, matching TextWrite, and returns "" on any failure.
    ''' </summary>
    Public Function TextRead(filepath As String) As String
        Try
            Return IO.File.ReadAllText(filepath, System.Text.Encoding.Default)
        Catch ex As Exception
        End Try
        Return ""
    End Function

    Public Sub TextWrite(writeFilePath As String, 内容 As String)
        Try
            IO.File.WriteAllText(writeFilePath, 内容, System.Text.Encoding.Default)
        Catch ex As Exception
            BeepMsg(ex.Message, "writeFile error")
        End Try
    End Sub
#End Region

#Region "Help"
    Public Sub BeepMsg(メッセージ As String, title As String)
        Beep()
        Dim f As New Form_MsgBox(メッセージ, title, MessageBoxButtons.OK)
        f.ShowDialog()
    End Sub
    Public Sub 説明書()
        Help("説明書")
    End Sub
    Public Sub Help(htmlFile_WithoutExtension As String)
        ' Opens <name>.html from the application folder with its associated program; failures are
        ' shown by ProcessStart.
        ProcessStart(System.IO.Path.Combine(My.Application.Info.DirectoryPath, htmlFile_WithoutExtension & ".html"))
    End Sub
    Public Sub ProcessStart(exePath As String)
        Try
            Process.Start(exePath)
        Catch ex As Exception
            BeepMsg(exePath & vbCrLf & ex.Message, "Process Start")
        End Try
    End Sub
    Public Const C_設定フォルダ名 As String = "settings"
    Public Function 設定フォルダpath() As String
        Return MySubFolder(C_設定フォルダ名)
    End Function
    Public Function Logフォルダ() As String
        Return MySubFolder("log")
    End Function
    ''' <summary>
    ''' Returns a folder under the application directory, creating it first if it does not exist.
    ''' </summary>
    Public Function MySubFolder(subName As String) As String
        Dim fld As String = System.IO.Path.Combine(My.Application.Info.DirectoryPath, subName)
        If IO.Directory.Exists(fld) = False Then
            IO.Directory.CreateDirectory(fld)
        End If
        Return fld
    End Function
    Public Const C_設定集合の拡張子 As String = ".fitcopy"
#End Region

#Region "From dmod"
    ''' <summary>
    ''' Only "true" in any case gives True, so the "True" written by G保存 reads back correctly and
    ''' any other text gives False.
    ''' </summary>
    Public Function ToBool(ByVal s As String) As Boolean
        If s.ToLower = "true" Then Return True
        Return False
    End Function

    Public Sub DragEnterSub(e As DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    ''' <summary>
    ''' Returns the first dropped path, or dropped text when there are no files, and "" otherwise.
    ''' </summary>
    Public Function DragDropGetPath(e As DragEventArgs) As String
        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            Dim s() As String
            s = e.Data.GetData("FileDrop", False)
            If s.Length > 0 Then Return s(0)
            Return ""
        Else
            If e.Data.GetDataPresent(DataFormats.Text, True) Then Return e.Data.GetData(DataFormats.Text, False)
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Accepts the drop only when the first dropped item is a directory; a non-zero Directory bit
    ''' counts as True.
    ''' </summary>
    Public Sub FolderDragEnterSub(e As DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim s As String = DragDropGetPath(e)
            If System.IO.File.GetAttributes(s) And System.IO.FileAttributes.Directory Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    ''' <summary>
    ''' Adds double quotes only when the text contains a space. Example: C:\My Data becomes "C:\My
    ''' Data", while C:\Data is left unchanged.
    ''' </summary>
    Public Function QstrQ(str As String) As String
        If str.Contains(" ") Then
            Return """" & str & """"
        Else
            Return str
        End If
    End Function
#End Region


End Module
