''' <summary>
''' Each copy job end to end: FitCopy started from the command line (or with a settings set), then the
''' destination tree and the log read. A test that holds the run or a file while it runs runs the main
''' window in this process.
''' </summary>
Public Class CopyJobTests
    Implements IDisposable
    ''' <summary>
    ''' Each test gets its own temp root, so src and dst start empty. Dispose deletes the whole
    ''' tree, including anything a run left in it.
    ''' </summary>
    Private ReadOnly root As String = NewFolder()
    Private ReadOnly src As String = Path.Combine(root, "src")
    Private ReadOnly dst As String = Path.Combine(root, "dst")

    Public Sub New()
        Directory.CreateDirectory(src)
        Directory.CreateDirectory(dst)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(root, True)
    End Sub

    Private Sub RunWith(ParamArray switches() As String)
        ' Source and destination go first, in the backslash form Win gives, then the test's
        ' switches, then /RUN, /EC and /PD. Run is given no stopWhen here, so it requires the
        ' program to exit by itself with code 0 within its 60-second limit.
        Run({Win(src), Win(dst)}.Concat(switches).Concat({"/RUN", "/EC", "/PD"}).ToArray())
    End Sub

    ''' <summary>A plain copy of src into dst in the globals that a run in this process reads.</summary>
    Private Sub PlainJob()
        ' Tests share these globals and run one at a time, so every mode flag is set off here.
        ' Otherwise a flag left on by an earlier test could add deletion, a size mode, a pick list
        ' or exclusions to this plain copy.
        G_元フォルダ = Win(src) : G_先フォルダ = Win(dst) : G_終了動作種別 = ""
        G_削除指示 = False : G_適用COPYする = False : G_短切COPYする = False : G_空虚COPYする = False
        G_選抜する = False : G_除外する = False
    End Sub

    <Fact>
    Public Sub NoSecondCopyStartsWhileACopyRuns()
        Put(Path.Combine(src, "a.txt"), "a")
        ' The DoWork handler blocks each run on this event, so 実行中 stays true until release.Set.
        ' WaitForTheRun then pumps messages until 実行中 clears.
        Using main As New Form1, release As New Threading.ManualResetEvent(False)
            main.Show()
            PlainJob()
            ' Each run stays busy until released.
            AddHandler main.BackgroundWorker1.DoWork, Sub() release.WaitOne()
            ' A set launched with /RUN starts its first copy so, with the button still shown.
            main.複写実行()
            ' The click comes while the first run is still blocked, so it exercises what a started
            ' run does to a second start.
            main.Button複写実行.PerformClick()
            release.Set()
            WaitForTheRun()
            ' Reset makes the event block again, so the run that 単独実行 starts is still going when
            ' the menu is checked.
            release.Reset()
            main.単独実行()
            main.メニュー()
            ' While that run is held, the copy item in the menu that メニュー builds must be disabled.
            ' After the release below, the same menu enables it again. Each Close keeps the open
            ' menu from carrying over into the next step.
            Assert.False(main.ToolStripMenuItem複写実行.Enabled)
            main.ContextMenuStrip1.Close()
            release.Set()
            WaitForTheRun()
            main.メニュー()
            Assert.True(main.ToolStripMenuItem複写実行.Enabled)
            main.ContextMenuStrip1.Close()
        End Using
        Assert.Equal("a", File.ReadAllText(Path.Combine(dst, "a.txt")))
    End Sub

    <Fact>
    Public Sub UpdateThatCannotCopyKeepsTheOldTarget()
        Dim source = Put(Path.Combine(src, "f.txt"), "new")
        ' The destination file has different text and an older write time, so a plain job would
        ' normally update it.
        File.SetLastWriteTime(Put(Path.Combine(dst, "f.txt"), "old"), New Date(2020, 1, 1))
        PlainJob()
        ' Another program holds the source, so its copy fails.
        Using lock As New FileStream(source, FileMode.Open, FileAccess.Read, FileShare.None), main As New Form1
            main.単独実行()
            WaitForTheRun()
        End Using
        Assert.Equal("old", File.ReadAllText(Directory.GetFiles(dst).Single()))
    End Sub

    <Fact>
    Public Sub CopiesNewFilesUpdatesOlderOnesAndCopiesNewFolders()
        ' In one run: a file new to dst, a file whose dst copy is older, and a whole folder tree
        ' missing from dst.
        Put(Path.Combine(src, "new.txt"), "new")
        Put(Path.Combine(src, "same", "changed.txt"), "changed")
        Put(Path.Combine(dst, "same", "changed.txt"), "old")
        File.SetLastWriteTime(Path.Combine(dst, "same", "changed.txt"), New Date(2020, 1, 1))
        Put(Path.Combine(src, "folder", "deep", "d.txt"), "d")

        RunWith()

        Assert.Equal("new", File.ReadAllText(Path.Combine(dst, "new.txt")))
        Assert.Equal("changed", File.ReadAllText(Path.Combine(dst, "same", "changed.txt")))
        Assert.Equal("d", File.ReadAllText(Path.Combine(dst, "folder", "deep", "d.txt")))
        ' Single checks that the update replaced the file in place and left no second file in
        ' "same".
        Assert.Single(Directory.GetFiles(Path.Combine(dst, "same")))
        ' LogOf reads the log in code page 932 from the path that LogPath builds from the two
        ' Win-form paths.
        Dim log = LogOf(Win(src), Win(dst))
        Assert.Contains("[●新規保存]", log)
        Assert.Contains("[○更新保存]", log)
        ' A new folder is logged once, by its top name "folder", with the files under deep copied
        ' as part of it.
        Assert.Contains("[■新規フォルダCOPY] folder", log)
        Assert.Contains("[終了]", log)
    End Sub

    <Fact>
    Public Sub PurgeDeletesExtrasAndTheirEmptyFolders()
        ' keep\k.txt and top.txt exist on both sides and must survive. extra.txt has no source
        ' file, and gone is a folder with no source at all.
        Put(Path.Combine(src, "keep", "k.txt"), "k")
        Put(Path.Combine(dst, "keep", "k.txt"), "k")
        Put(Path.Combine(dst, "keep", "extra.txt"), "x")
        Put(Path.Combine(dst, "gone", "g.txt"), "g")
        Put(Path.Combine(src, "top.txt"), "t")
        Put(Path.Combine(dst, "top.txt"), "t")

        RunWith("/PURGE")

        Assert.True(File.Exists(Path.Combine(dst, "keep", "k.txt")))
        Assert.True(File.Exists(Path.Combine(dst, "top.txt")))
        Assert.False(File.Exists(Path.Combine(dst, "keep", "extra.txt")))
        ' The whole gone folder is removed, not only g.txt, so the purge also clears the folder it
        ' leaves empty.
        Assert.False(Directory.Exists(Path.Combine(dst, "gone")))
    End Sub

    <Fact>
    Public Sub ApplyMovesARenamedFileInsteadOfCopyingIt()
        ' The two files have the same 3000-character content and the same write time, but
        ' different names and folders. /T sets 適用サイズ (see PathRuleTests), and 1K reads as 1024
        ' bytes by GetSize.
        Dim moved = Put(Path.Combine(src, "to", "renamed.bin"), New String("x"c, 3000))
        Dim old = Put(Path.Combine(dst, "from", "original.bin"), New String("x"c, 3000))
        File.SetLastWriteTime(moved, New Date(2022, 2, 2))
        File.SetLastWriteTime(old, New Date(2022, 2, 2))
        ' dst\to exists beforehand, so the folder the file moves into is already there.
        Directory.CreateDirectory(Path.Combine(dst, "to"))

        RunWith("/T1K")

        ' The old file is gone and the new name exists in dst, so the file was moved within dst
        ' rather than copied from src.
        Assert.False(File.Exists(old))
        Assert.True(File.Exists(Path.Combine(dst, "to", "renamed.bin")))
        Assert.Contains("[★配置名前変更]", LogOf(Win(src), Win(dst)))
    End Sub

    <Fact>
    Public Sub EmptyCopyWritesZeroByteFilesWithTheSourceDatesOrFoldersOnly()
        Dim big = Put(Path.Combine(src, "d", "big.bin"), New String("x"c, 2000))
        ' 2000 bytes gives 2000/1024 = 1.953…, which ファイルサイズ表記 writes "1.95KB". That is the suffix
        ' in the placeholder name checked below.
        File.SetLastWriteTime(big, New Date(2021, 5, 6, 7, 8, 9))
        Dim onlyFolders = Path.Combine(root, "folders")
        Directory.CreateDirectory(onlyFolders)
        ' Each line is one setting: the name, then 14 tab-separated fields. Both lines have True
        ' in the 13th field, and the last field differs between them.
        Dim line = Function(name As String, target As String, foldersOnly As String) _
            name & vbTab & Win(src) & vbTab & Win(target) & vbTab & "False" & vbTab & "10M" & vbTab & "False" &
            vbTab & "False" & vbTab & "False" & vbTab & "111★" & vbTab & "False" & vbTab & "" & vbTab & "False" &
            vbTab & "1M" & vbTab & "True" & vbTab & foldersOnly & vbCrLf
        Dim setFile = Path.Combine(root, "set.fitcopy")
        ' The file is written in code page 932, the same encoding LogOf reads the log with.
        File.WriteAllText(setFile, line("files", dst, "False") & line("folders", onlyFolders, "True"),
                          Text.Encoding.GetEncoding(932))

        ' A settings-set launch does not end by itself, so Run stops the program once the log for
        ' that source and destination exists.
        Run({Win(setFile), "files", "/RUN"}, stopWhen:=LogWritten(Win(src), Win(dst)))
        Run({Win(setFile), "folders", "/RUN"}, stopWhen:=LogWritten(Win(src), Win(onlyFolders)))

        ' The placeholder name is the base name, the size in parentheses, the original extension,
        ' then ".txt". The file has length 0 and the source's write time.
        Dim placeholder = New FileInfo(Path.Combine(dst, "d", "big (1.95KB).bin.txt"))
        Assert.Equal(0, placeholder.Length)
        Assert.Equal(New Date(2021, 5, 6, 7, 8, 9), placeholder.LastWriteTime)
        ' The folders-only setting recreates folder d, but no file at any depth.
        Assert.True(Directory.Exists(Path.Combine(onlyFolders, "d")))
        Assert.Empty(Directory.GetFiles(onlyFolders, "*", SearchOption.AllDirectories))
    End Sub

    <Fact>
    Public Sub PickCopiesOnlyTheListedTopLevelEntries()
        Put(Path.Combine(src, "keep", "a.txt"), "a")
        Put(Path.Combine(src, "other", "b.txt"), "b")
        Put(Path.Combine(src, "top.txt"), "t")
        Put(Path.Combine(src, "top.dat"), "t")

        ' "keep" names a folder and "*.txt" is a pattern. "other" and "top.dat" match neither, so
        ' they are left out.
        RunWith("/Skeep|*.txt")

        ' keep is copied with everything under it, because the list only filters top-level
        ' entries.
        Assert.True(File.Exists(Path.Combine(dst, "keep", "a.txt")))
        Assert.True(File.Exists(Path.Combine(dst, "top.txt")))
        Assert.False(Directory.Exists(Path.Combine(dst, "other")))
        Assert.False(File.Exists(Path.Combine(dst, "top.dat")))
    End Sub

    <Fact>
    Public Sub SkipLeavesOutFoldersMatchingTheRule()
        ' sub★ sits one level down, inside keep. Its absence below shows the rule is checked below
        ' the top level as well.
        Put(Path.Combine(src, "keep", "sub★", "a.txt"), "a")
        Put(Path.Combine(src, "skip★", "b.txt"), "b")
        Directory.CreateDirectory(Path.Combine(dst, "keep"))

        ' Every level, at the end, "is": folders whose names end in ★ are skipped.
        RunWith("/X010★")

        Assert.True(Directory.Exists(Path.Combine(dst, "keep")))
        Assert.False(Directory.Exists(Path.Combine(dst, "keep", "sub★")))
        Assert.False(Directory.Exists(Path.Combine(dst, "skip★")))
    End Sub
End Class
