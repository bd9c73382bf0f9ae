Imports System.Text

''' <summary>
''' The Windows-only parts of jobs 5, 10 and 21: the 短切 fallback when no shortcut can be made, the
''' .bat files that start a job or a set, and the end-action switches.
''' </summary>
Public Class ShortcutAndEndActionTests

    ''' <summary>Makes a .bat with the shortcut dialog, as its bat作成 button does, and returns its text.</summary>
    Private Shared Function MakeBat(パラメータ As String, 設定集合の場合 As Boolean) As String
        Dim folder = NewFolder()
        ' The Using block disposes both the form and the closer once the click has run, so any
        ' message box the click raises cannot block the test.
        Using closer = CloseMessageBoxes(), form As New Form_ショートカット作成 With {.パラメータ = パラメータ, .設定集合の場合 = 設定集合の場合}
            form.Show()
            form.ComboBox保存フォルダ.Text = Win(folder)
            form.CheckBox起動後即実行.Checked = True
            form.CheckBox終了時動作.Checked = True
            form.Button_bat作成.PerformClick()
        End Using
        ' The folder is new, so the one .bat found is the one the click wrote. Single fails if
        ' none or more than one exists. Code page 932 is Shift-JIS, which is needed to read the
        ' Japanese text.
        Return File.ReadAllText(Directory.GetFiles(folder, "*.bat").Single(), Encoding.GetEncoding(932))
    End Function

    <Fact>
    Public Sub ShortcutFallbackIsAnEmptyFileWithTheSourceDatesThatAPurgeKeeps()
        Dim root = NewFolder()
        Dim big = Put(Path.Combine(root, "src", "big.bin"), New String("x"c, 2000))
        File.SetLastWriteTime(big, New Date(2021, 5, 6, 7, 8, 9))
        Put(Path.Combine(root, "src", "s.txt"), "x")
        Directory.CreateDirectory(Path.Combine(root, "dst"))

        ' /K5 sets the size limit, so the 2000-byte big.bin goes down the 短切 path and the one-byte
        ' s.txt does not.
        Run({Win(Path.Combine(root, "src")), Win(Path.Combine(root, "dst")), "/K5", "/PURGE", "/RUN", "/EC", "/PD"})

        ' 2000 bytes / 1024 = 1.953, which is written as "1.95KB" before the extension. The
        ' fallback is an empty file with this name in place of a shortcut.
        Dim fallback = New FileInfo(Path.Combine(root, "dst", "big (1.95KB).bin"))
        Assert.Equal(0, fallback.Length)
        Assert.Equal(New Date(2021, 5, 6, 7, 8, 9), fallback.LastWriteTime)
        ' /PURGE ran after the copy, and s.txt is still here with its content. The fallback sits
        ' beside it, so the purge kept both.
        Assert.Equal("x", File.ReadAllText(Path.Combine(root, "dst", "s.txt")))
        Assert.Contains("[▲ショートカット作成失敗]", LogOf(Win(Path.Combine(root, "src")), Win(Path.Combine(root, "dst"))))
    End Sub

    <Fact>
    Public Sub BatFileForAJobRunsItFromTheStartCommand()
        Dim root = NewFolder()
        Put(Path.Combine(root, "src", "a.txt"), New String("a"c, 2000))
        Directory.CreateDirectory(Path.Combine(root, "dst"))
        G_元フォルダ = Win(Path.Combine(root, "src"))
        G_先フォルダ = Win(Path.Combine(root, "dst"))
        G_削除指示 = True : G_ごみ箱に削除したファイルを残さない = True
        ' 短切 is on with a 500K limit and every other kind of copy is off, so the bat's switches
        ' come only from these values.
        G_適用COPYする = False : G_短切COPYする = True : G_短切サイズ = "500K" : G_選抜する = False : G_除外する = False
        G_進行状況ダイアログを表示しない = True
        ' The parameters are built from the G_ values set above, so they must be set before this
        ' line.
        Dim main As New Form1

        Dim bat = MakeBat(main.パラメータ文字列作成(), False)

        Dim exe = QstrQ(Application.ExecutablePath) & " "
        Assert.Equal(exe & G_元フォルダ & " " & G_先フォルダ & " /PURGE /K500K /PD /RUN /EC" & vbCrLf, bat)
        ' Removing the quoted exe path and one space leaves the arguments. They are split again
        ' and run in process, as the bat would start them.
        Run(SplitArgs(bat.Substring(exe.Length)))
        ' Below 500K, the file is copied whole, as a run from the window does.
        Assert.Equal(2000, New FileInfo(Path.Combine(root, "dst", "a.txt")).Length)
    End Sub

    <Fact>
    Public Sub BatFileForASetStartsItsFirstSetting()
        Dim root = NewFolder()
        Put(Path.Combine(root, "src", "a.txt"), "a")
        Directory.CreateDirectory(Path.Combine(root, "dst"))
        Dim setFile = Path.Combine(root, "my set.fitcopy")
        Dim sets As New C_設定2
        G_元フォルダ = Win(Path.Combine(root, "src")) : G_先フォルダ = Win(Path.Combine(root, "dst"))
        G_削除指示 = False : G_適用COPYする = False : G_短切COPYする = False : G_空虚COPYする = False
        G_選抜する = False : G_除外する = False : G_進行状況ダイアログを表示しない = True
        ' The three settings are registered from the same G_ values, so A and C copy the same pair
        ' of folders.
        sets.登録("A") : sets.登録("B") : sets.登録("C")
        sets.Write(setFile)
        設定2.load(Win(setFile))
        Dim series As New Form連続処理 With {.連続実行設定名 = New List(Of String)}
        series.Show()
        series.CheckedListBox1.SetItemChecked(0, True)
        ' Checking items 0 and 2 selects A and C, which the set joins as "A|C".
        series.CheckedListBox1.SetItemChecked(2, True)
        ' The set parameters come from a non-public method, so it is called by reflection on the
        ' open window.
        Dim parameters = CStr(GetType(Form連続処理).GetMethod("ショートカットパラメータ作成",
            Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(series, Nothing))
        series.Close()

        Dim bat = MakeBat(parameters, True)

        Dim exe = QstrQ(Application.ExecutablePath) & " "
        ' The set path holds a space ("my set.fitcopy"), so it is quoted, and so is the list of
        ' names.
        Assert.Equal(exe & """" & Win(setFile) & """ ""A|C"" /PD /RUN /EC" & vbCrLf, bat)
        ' With two names the run is stopped once the log for this folder pair is written.
        Run(SplitArgs(bat.Substring(exe.Length)), stopWhen:=LogWritten(G_元フォルダ, G_先フォルダ))
        Assert.True(File.Exists(Path.Combine(root, "dst", "a.txt")))
        ' With one name the run ends with the end action: /EC closes FitCopy.
        File.Delete(Path.Combine(root, "dst", "a.txt"))
        Run(SplitArgs(bat.Substring(exe.Length).Replace("A|C", "A")))
        Assert.True(File.Exists(Path.Combine(root, "dst", "a.txt")))
    End Sub

    <Fact>
    Public Sub RunThatClosesTheWindowExitsCleanlyWhenTheDetailsWindowWasLeftOpen()
        Dim root = NewFolder()
        Put(Path.Combine(root, "src", "a.txt"), "a")
        Dim copied = Path.Combine(root, "dst", "a.txt")
        Directory.CreateDirectory(Path.Combine(root, "dst"))
        Dim args = {Win(Path.Combine(root, "src")), Win(Path.Combine(root, "dst")), "/RUN", "/EC", "/PD"}
        ' The first run writes user.config under root, because dataHome points the saved settings
        ' there.
        Run(args, dataHome:=root)
        Dim config = Directory.GetFiles(root, "user.config", SearchOption.AllDirectories).Single()
        ' The regex captures everything up to the 詳細設定表示 value and keeps it with $1, so only False
        ' becomes True.
        File.WriteAllText(config, RegularExpressions.Regex.Replace(File.ReadAllText(config), "(詳細設定表示""[^>]*>\s*<value>)False", "$1True"))
        File.Delete(copied)

        ' This run starts with the details window already open and must still copy a.txt and exit.
        Run(args, dataHome:=root)
        Assert.True(File.Exists(copied))
    End Sub

    <Fact>
    Public Sub EndActionSwitchesShowInTheTitleAndShutDownGoesToTheStandIn()
        Dim root = NewFolder()
        Dim src = Win(Path.Combine(root, "src"))
        Dim dst = Win(Path.Combine(root, "dst"))
        Directory.CreateDirectory(Path.Combine(root, "src"))
        Directory.CreateDirectory(Path.Combine(root, "dst"))
        Dim titles = ""
        ' Each poll lists the top-level window titles with xwininfo. It keeps the last list in
        ' titles for the assert below.
        Run({src, dst, "/ES", "/PD"}, stopWhen:=Function()
                                                  titles = Output("xwininfo", "-root -children")
                                                  Return titles.Contains("""FitCopy (終了時=スタンバイ)""")
                                              End Function)
        Assert.Contains("""FitCopy (終了時=スタンバイ)""", titles)
        ' Run returns the process output, which must show the ExitWindowsEx call that the /ED end
        ' action makes.
        Assert.Contains("ExitWindowsEx(flags=0x8, reason=0)", Run({src, dst, "/RUN", "/ED", "/PD"}))
    End Sub
End Class
