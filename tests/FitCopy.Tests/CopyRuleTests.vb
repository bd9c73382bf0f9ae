Imports System.Reflection

''' <summary>
''' The rules the copy jobs rest on: sizes, the size suffix of shortcut and placeholder names, elapsed
''' time, the pick list, the relative paths between source and destination, and the close confirmation.
''' </summary>
Public Class CopyRuleTests

    <Fact>
    Public Sub SizeSettingsAndSizeSuffixes()
        ' GetSize multiplies by 1024 for each unit step, in either letter case: 10M = 10×1024×1024
        ' = 10485760 and 3G = 3221225472. A bare number is bytes, and a unit letter with no number
        ' gives 0.
        Assert.Equal(10485760L, CallPrivate("Module_Copy", "GetSize", "10M"))
        Assert.Equal(2048L, CallPrivate("Module_Copy", "GetSize", "2k"))
        Assert.Equal(3221225472L, CallPrivate("Module_Copy", "GetSize", "3G"))
        Assert.Equal(500L, CallPrivate("Module_Copy", "GetSize", "500"))
        Assert.Equal(0L, CallPrivate("Module_Copy", "GetSize", "M"))

        ' Units step by 1024 with two decimals: 1500/1024 = 1.4648 → "1.46KB", 1024000/1048576 =
        ' 0.9766 → "0.98MB", and 1610612736/1073741824 = 1.5 → "1.50GB". Anything below 1024 stays
        ' in bytes.
        Assert.Equal("999Byte", CallPrivate("Module_Copy", "ファイルサイズ表記", 999L))
        Assert.Equal("1.46KB", CallPrivate("Module_Copy", "ファイルサイズ表記", 1500L))
        Assert.Equal("0.98MB", CallPrivate("Module_Copy", "ファイルサイズ表記", 1024000L))
        Assert.Equal("1.50GB", CallPrivate("Module_Copy", "ファイルサイズ表記", 1610612736L))
        ' 三桁表記 shows three digits in both cases: 42.5 keeps its decimal, while 512.4 drops it.
        Assert.Equal("42.5", CallPrivate("Module_Copy", "三桁表記", 42.5F))
        Assert.Equal("512", CallPrivate("Module_Copy", "三桁表記", 512.4F))
    End Sub

    <Fact>
    Public Sub ElapsedTimeLeavesOutZeroMinutesAndKeepsDaysInHours()
        ' 3725 s = 1 h 2 min 5 s. One day and two hours shows as 26 hours, with no day unit. Zero
        ' minutes are left out, but seconds are always printed, even when zero.
        Assert.Equal("処理時間=1時間2分5秒", CallPrivate("Module_Copy", "処理時間表現", TimeSpan.FromSeconds(3725)))
        Assert.Equal("処理時間=26時間0秒", CallPrivate("Module_Copy", "処理時間表現", New TimeSpan(1, 2, 0, 0)))
        Assert.Equal("処理時間=0秒", CallPrivate("Module_Copy", "処理時間表現", TimeSpan.Zero))
    End Sub

    <Fact>
    Public Sub PurgeMapsSizeNamedFilesBackToTheirSource()
        ' The size suffix counts only with a space before the parenthesis and the real extension
        ' after it. Removing it gives the plain name "movie.mp4".
        Dim named As New サイズ付加名調査("movie (1.5GB).mp4")
        Assert.True(named.サイズ付加名である)
        Assert.Equal("movie.mp4", named.サイズ除去名)
        Assert.False(New サイズ付加名調査("movie(1.5GB).mp4.txt").サイズ付加名である)

        Dim root = NewFolder()
        Dim src = Path.Combine(root, "src")
        Dim dst = Path.Combine(root, "dst")
        ' 調査する元path reads the module's source folder K_元フォルダ and its destination base 先相対管理, so
        ' both are set by reflection before it is called.
        Dim t = GetType(C_設定2).Assembly.GetType("FitCopy.Module_Copy")
        t.GetField("K_元フォルダ", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, src)
        CType(t.GetField("先相対管理", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), 転送先の相対フォルダ管理).基本登録(dst)
        Dim empty = Put(Path.Combine(dst, "d", "clip (2.0KB).avi"), "")
        Dim real = Put(Path.Combine(dst, "d", "song (2.0KB).mp3"), "data")

        ' A shortcut with a size suffix maps back to the source name, with both the suffix and
        ' ".lnk" removed.
        Assert.Equal(Path.Combine(src, "d", "a.mp4"), CallPrivate("Module_Copy", "調査する元path", Path.Combine(dst, "d", "a (3GB).mp4.lnk")))
        ' The empty file with a suffix maps back to clip.avi. song, which holds data, keeps its
        ' full suffixed name.
        Assert.Equal(Path.Combine(src, "d", "clip.avi"), CallPrivate("Module_Copy", "調査する元path", empty))
        Assert.Equal(Path.Combine(src, "d", "song (2.0KB).mp3"), CallPrivate("Module_Copy", "調査する元path", real))
    End Sub

    <Fact>
    Public Sub PickListExpandsPatternsAtTheTopLevelOnly()
        Dim root = NewFolder()
        Put(Path.Combine(root, "a.dat"), "")
        Put(Path.Combine(root, "sub", "b.dat"), "")
        Directory.CreateDirectory(Path.Combine(root, "c.dat"))
        ' G_対象指定文字列 is a shared global, so it is saved here and restored in Finally even when an
        ' assert fails.
        Dim saved = G_対象指定文字列
        G_対象指定文字列 = "Keep | *.dat"
        Try
            Dim pick As New C_選抜
            ' read expands "*.dat" against root's top level only: both the file a.dat and the
            ' folder c.dat match, but sub\b.dat does not. The spaces around "|" are dropped, and
            ' exists ignores case.
            pick.read(root)
            Assert.True(pick.exists("KEEP"))
            Assert.True(pick.exists("A.dat"))
            Assert.True(pick.exists("c.dat"))
            Assert.False(pick.exists("b.dat"))
        Finally
            G_対象指定文字列 = saved
        End Try
    End Sub

    <Fact>
    Public Sub RelativePathsWithAndWithoutTrailingSeparator()
        Dim base As New 転送先の相対フォルダ管理
        base.基本登録("C:\A")
        ' The relative path has no leading separator, whether or not the base ends in one. The
        ' base itself gives "".
        Assert.Equal("x\y.txt", base.Get相対path("C:\A\x\y.txt"))
        Assert.Equal("", base.Get相対path("C:\A"))
        base.基本登録("C:\A\")
        Assert.Equal("y.txt", base.Get相対path("C:\A\y.txt"))
        base.基本登録("/tmp/b")
        ' Get絶対path of "" returns the base unchanged. Any other relative path is joined under the
        ' base with "/".
        Assert.Equal("/tmp/b", base.Get絶対path(""))
        Assert.Equal("/tmp/b/d/f", base.Get絶対path("d/f"))
    End Sub

    <Fact>
    Public Sub CloseConfirmationDuringARunAnswersYesOrNo()
        For Each answer In {DialogResult.Yes, DialogResult.No}
            ' The timer clicks the button 200 ms in, once ShowDialog's modal loop is running. For
            ' a YesNo box, ButtonOK must return Yes and ButtonCancel must return No.
            Using box As New Form_MsgBox("実行中です中止しますか", "終了確認", MessageBoxButtons.YesNo), click As New Timer With {.Interval = 200}
                Dim button = If(answer = DialogResult.Yes, box.ButtonOK, box.ButtonCancel)
                AddHandler click.Tick, Sub() button.PerformClick()
                click.Start()
                Assert.Equal(answer, box.ShowDialog())
            End Using
        Next
    End Sub
End Class
