Imports System.Reflection

''' <summary>
''' The settings jobs through the forms that hold their logic: save (登録/更新), copy and rename of a
''' setting, picking one, 全設定置換, settings sets, a series, and a set launched from the command line.
''' </summary>
Public Class SettingsJobTests

    ''' <summary>A fresh current settings set 設定2 in its own file, holding the given names.</summary>
    Private Shared Function NewSet(ParamArray names() As String) As String
        ' Each name is registered from the globals set just before it. The file is then written
        ' and loaded into the shared current set 設定2, which the forms read.
        Dim file = Path.Combine(NewFolder(), "set.fitcopy")
        Dim sets As New C_設定2
        For Each name In names
            G_元フォルダ = "\src\" & name : G_先フォルダ = "\dst\" & name
            sets.登録(name)
        Next
        sets.Write(file)
        設定2.load(file)
        Return file
    End Function

    ''' <summary>
    ''' Settings A and B in root\set.fitcopy, each copying its own source folder (holding A.txt or
    ''' B.txt) into its own empty destination.
    ''' </summary>
    Private Shared Function TwoCopyingSettings(root As String) As String
        Dim sets As New C_設定2
        For Each name In {"A", "B"}
            Put(Path.Combine(root, "src" & name, name & ".txt"), name)
            Directory.CreateDirectory(Path.Combine(root, "dst" & name))
            G_元フォルダ = Win(Path.Combine(root, "src" & name)) : G_先フォルダ = Win(Path.Combine(root, "dst" & name))
            ' All modes are off for each setting, so each is a plain copy of one file.
            G_削除指示 = False : G_適用COPYする = False : G_短切COPYする = False : G_空虚COPYする = False
            G_選抜する = False : G_除外する = False
            sets.登録(name)
        Next
        Dim file = Path.Combine(root, "set.fitcopy")
        sets.Write(file)
        Return file
    End Function

    ''' <summary>Runs the named settings as a series, as the series dialog's 連続実行 hands them on.</summary>
    Private Shared Sub RunSeries(list As Form設定リスト, ParamArray names() As String)
        ' The private name list is filled and the private 連続実行 is called directly, without showing
        ' the series dialog.
        CType(GetType(Form設定リスト).GetField("連続実行設定名", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(list), List(Of String)).AddRange(names)
        GetType(Form設定リスト).GetMethod("連続実行", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, Nothing)
    End Sub

    Private Shared Function Register(name As String, Optional copy As Boolean = False, Optional rename As Boolean = False) As Button
        Using form As New Form設定登録 With {.複写モード = copy, .RenameMode = rename}
            form.Show()
            form.ComboBox設定名.Text = name
            ' As typing does: TextUpdate sets the button for the name.
            GetType(Form設定登録).GetMethod("ComboBox設定名_TextUpdate", BindingFlags.NonPublic Or BindingFlags.Instance).
                Invoke(form, {form.ComboBox設定名, EventArgs.Empty})
            Dim button = form.Button登録
            ' The button's state is captured before the click, because the click can change it.
            ' The button is clicked only when enabled.
            Dim state = New Button With {.Text = button.Text, .Enabled = button.Enabled}
            If button.Enabled Then button.PerformClick()
            Return state
        End Using
    End Function

    <Fact>
    Public Sub SaveRegistersNewNamesUpdatesCopiesAndRenames()
        NewSet("old")
        ' With no current setting name, a new name shows 登録 and saves it.
        G_設定名 = "" : G_元フォルダ = "\a" : G_先フォルダ = "\b"
        Assert.Equal("登録", Register("new").Text)
        Assert.True(設定2.Exist("new"))

        G_先フォルダ = "\c"
        ' The same name again shows 更新. In copy mode, an existing name disables the button.
        Assert.Equal("更新", Register("new").Text)
        Assert.False(Register("old", copy:=True).Enabled)
        ' Copy mode saves "copy". Then, with G_設定名 = "copy", rename mode shows 変更.
        Register("copy", copy:=True)
        G_設定名 = "copy"
        Assert.Equal("変更", Register("renamed", rename:=True).Text)

        ' "copy" is gone, replaced by "renamed" at the end. The renamed setting holds \c, taken
        ' when it was copied.
        Assert.Equal({"old", "new", "renamed"}, 設定2.GetNames())
        Assert.True(設定2.G取得("renamed"))
        Assert.Equal("\c", G_先フォルダ)
    End Sub

    <Fact>
    Public Sub PickingASettingShowsItInTheMainWindow()
        NewSet("one", "two")
        Using main As New Form1
            main.設定変更("two")
            Assert.Equal("two", main.TextBox_設定名.Text)
            Assert.Equal("\src\two", main.ComboBox_元フォルダ.Text)
            Assert.Equal("\dst\two", main.ComboBox_先フォルダ.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReplaceAllShowsOldAndNewAndStoresTheFirstMatchIgnoringCase()
        NewSet("one", "two")
        ' three's source contains both "\Data" and "\data", so which match is replaced shows the
        ' case rule.
        G_元フォルダ = "\Data\data" : G_先フォルダ = "\x"
        設定2.登録("three")
        Using form As New Form設定置換
            form.Show()
            form.ComboBox置換対象.SelectedIndex = 0
            Dim rows = Function() form.DataGridView1.Rows.Cast(Of DataGridViewRow)().
                Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value))).ToArray()
            ' An empty replacement deletes the text searched for.
            form.TextBox検索文字列.Text = "\data"
            Assert.Equal("three \Data\data ➡ \data", rows().Last())
            form.TextBox置換文字列.Text = "X"
            form.TextBox検索文字列.Text = "DATA"
            ' Rows with no match show the old value twice, with the ➡ cell empty. Only the first
            ' "DATA" match is replaced: "\Data\data" → "\X\data".
            Assert.Equal({"one \src\one   \src\one", "two \src\two   \src\two", "three \Data\data ➡ \X\data"}, rows())
            form.Button置換実行.PerformClick()
        End Using
        設定2.G取得("three")
        ' After 置換実行, three is saved with its new source while its destination is kept, and one is
        ' left untouched.
        Assert.Equal("\X\data", G_元フォルダ)
        Assert.Equal("\x", G_先フォルダ)
        設定2.G取得("one")
        Assert.Equal("\src\one", G_元フォルダ)
    End Sub

    <Fact>
    Public Sub SettingsSetsAreAddedEmptyOrAsACopyAndRenamed()
        NewSet("one")
        Dim made = New List(Of String)
        ' The sets are created in the real settings folder, so each path is recorded and deleted
        ' in Finally.
        Dim folder = 設定フォルダpath()
        Dim create = Sub(name As String, copy As Boolean)
                         Using closer = CloseMessageBoxes(), form As New Form設定集合の新規作成
                             form.Show()
                             form.ComboBox設定集合名.Text = name
                             form.CheckBox現在の設定集合内容を複写する.Checked = copy
                             form.Button作成.PerformClick()
                         End Using
                         made.Add(Path.Combine(folder, name & ".fitcopy"))
                     End Sub
        Try
            create("test-empty", False)
            create("test-copy", True)
            ' The third call repeats test-copy without copying. made(1) still holding "one" when
            ' it is loaded afterwards shows that call did not overwrite the existing set.
            create("test-copy", False)
            Assert.Equal("", File.ReadAllText(made(0)))
            Dim copied As New C_設定2
            copied.load(made(1))
            Assert.Equal({"one"}, copied.GetNames())

            Using closer = CloseMessageBoxes(), chooser As New Form設定集合の選択
                Dim rename = GetType(Form設定集合の選択).GetMethod("リネーム", BindingFlags.NonPublic Or BindingFlags.Instance)
                ' Renaming to a name that already exists leaves the file in place. Renaming to a
                ' free name moves it, and made(3) is the new path.
                rename.Invoke(chooser, {"test-empty", "test-copy"})
                Assert.True(File.Exists(made(0)))
                rename.Invoke(chooser, {"test-empty", "test-renamed"})
                made.Add(Path.Combine(folder, "test-renamed.fitcopy"))
                Assert.False(File.Exists(made(0)))
                Assert.True(File.Exists(made(3)))
            End Using
        Finally
            For Each file In made
                IO.File.Delete(file)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub SeriesRunsEachTickedSettingInTurn()
        Dim root = NewFolder()
        G_終了動作種別 = ""
        設定2.load(TwoCopyingSettings(root))
        Using list As New Form設定リスト
            list.Show()
            RunSeries(list, "A", "B")
        End Using
        Assert.Equal("A", File.ReadAllText(Path.Combine(root, "dstA", "A.txt")))
        Assert.Equal("B", File.ReadAllText(Path.Combine(root, "dstB", "B.txt")))
    End Sub

    <Fact>
    Public Sub SeriesAbortedInItsFirstSettingLeavesTheRestUntouched()
        Dim root = NewFolder()
        G_終了動作種別 = ""
        設定2.load(TwoCopyingSettings(root))
        ' Run in this process, the program keeps its logs in Logフォルダ().
        Dim logB = Put(LogPath(Win(Path.Combine(root, "srcB")), Win(Path.Combine(root, "dstB")), Logフォルダ()), "earlier run")
        ' 中断 (Form1.Button中断_Click) comes as A's run ends.
        Dim worker = FitCopy.My.MyProject.Forms.Form1.BackgroundWorker1
        ' The handler sets 中断指示 whenever the shared Form1's worker completes, so the first
        ' completion is A's run. It is removed in Finally because later tests use the same Form1.
        Dim abort As ComponentModel.RunWorkerCompletedEventHandler = Sub() 中断指示 = True
        AddHandler worker.RunWorkerCompleted, abort
        Try
            Using list As New Form設定リスト
                list.Show()
                RunSeries(list, "A", "B")
                ' Any run that the series started has ended before the files are read.
                WaitForTheRun()
            End Using
        Finally
            RemoveHandler worker.RunWorkerCompleted, abort
        End Try
        Assert.Equal("A", File.ReadAllText(Path.Combine(root, "dstA", "A.txt")))
        Assert.Equal("earlier run", File.ReadAllText(logB))
        Assert.False(File.Exists(Path.Combine(root, "dstB", "B.txt")))
    End Sub

    <Fact>
    Public Sub SeriesStartedWhileACopyRunsWaitsForIt()
        Dim root = NewFolder()
        G_終了動作種別 = ""
        設定2.load(TwoCopyingSettings(root))
        ' A copy runs, as a set launched with /RUN starts its first one, until the timer releases it.
        Dim worker = FitCopy.My.MyProject.Forms.Form1.BackgroundWorker1
        Dim release As New Threading.ManualResetEvent(False)
        Dim hold As ComponentModel.DoWorkEventHandler = Sub() release.WaitOne()
        AddHandler worker.DoWork, hold
        Try
            Using list As New Form設定リスト, releasing As New Timer With {.Interval = 1000}
                AddHandler releasing.Tick, Sub() release.Set()
                ' The globals still hold B from TwoCopyingSettings, so the copy held here is B's.
                FitCopy.My.MyProject.Forms.Form1.複写実行()
                ' Picking another name in the series dialog meanwhile leaves the running copy's setting.
                Using series As New Form連続処理 With {.連続実行設定名 = New List(Of String)}
                    series.Show()
                    ' Selecting A in a series dialog must not load A's settings while B's copy
                    ' runs, so G_先フォルダ stays dstB.
                    series.CheckedListBox1.SelectedItem = "A"
                End Using
                Assert.Equal(Win(Path.Combine(root, "dstB")), G_先フォルダ)
                ' The timer releases the held copy after one second. RunSeries is started during
                ' the hold, and both A and B are copied by the end.
                releasing.Start()
                list.Show()
                RunSeries(list, "A", "B")
            End Using
        Finally
            RemoveHandler worker.DoWork, hold
        End Try
        Assert.Equal("A", File.ReadAllText(Path.Combine(root, "dstA", "A.txt")))
        Assert.Equal("B", File.ReadAllText(Path.Combine(root, "dstB", "B.txt")))
    End Sub

    <Fact>
    Public Sub ClosingTheSeriesDialogAfterAnEarlierSeriesRunsNothing()
        Dim root = NewFolder()
        ' G_設定名 is B, so B is the ticked name when the dialog opens. The timer clicks 連続実行 on
        ' every open series dialog.
        G_終了動作種別 = "" : G_設定名 = "B"
        設定2.load(TwoCopyingSettings(root))
        Dim copied = Path.Combine(root, "dstB", "B.txt")
        Dim answer As Action(Of Form連続処理) = Sub(series) series.Button連続実行.PerformClick()
        Using list As New Form設定リスト, answering As New Timer With {.Interval = 200}
            AddHandler answering.Tick, Sub()
                                           For Each series In Application.OpenForms.OfType(Of Form連続処理)().ToList()
                                               answer(series)
                                           Next
                                       End Sub
            answering.Start()
            list.Show()
            list.Open連続処理()
            ' The first dialog ran B. B.txt is then deleted, and the answer switches to Close for
            ' the second dialog.
            Assert.True(File.Exists(copied))
            File.Delete(copied)
            answer = Sub(series) series.Close()
            list.Open連続処理()
        End Using
        Assert.False(File.Exists(copied))
    End Sub

    <Fact>
    Public Sub SetLaunchRunsTheFirstNameAndOpensTheSeriesWithTheRest()
        Dim root = NewFolder()
        Dim setFile = TwoCopyingSettings(root)
        Dim windows = ""

        Run({Win(setFile), "A|B", "/RUN"},
            stopWhen:=Function()
                          ' The X window tree is re-read on every poll. The program is stopped
                          ' only once A's log exists and a window titled 連続処理 is open.
                          windows = Output("xwininfo", "-root -tree")
                          Return LogWritten(Win(Path.Combine(root, "srcA")), Win(Path.Combine(root, "dstA")))() AndAlso
                              windows.Contains("""連続処理"": ()")
                      End Function)

        ' Only A was copied, and B waits in the series dialog. A window titled "set 設定リスト" was
        ' also open.
        Assert.True(File.Exists(Path.Combine(root, "dstA", "A.txt")))
        Assert.False(File.Exists(Path.Combine(root, "dstB", "B.txt")))
        Assert.Contains("""set 設定リスト""", windows)
    End Sub

    <Fact>
    Public Sub DeletingAMissingNameStillMarksTheSetChangedAndNamesKeepTheirOrder()
        ' Deleting a missing name and then a, and re-registering b with a new source, must save as
        ' b and c in their first order, with b holding the new value.
        Dim file = NewSet("b", "a", "c")
        設定2.削除("missing")
        設定2.削除("a")
        G_元フォルダ = "\again"
        設定2.登録("b")
        設定2.save()
        Dim reread As New C_設定2
        reread.load(file)
        Assert.Equal({"b", "c"}, reread.GetNames())
        Assert.True(reread.G取得("b"))
        Assert.Equal("\again", G_元フォルダ)
    End Sub

    <Fact>
    Public Sub SeriesNamesAreTheTickedOnesJoinedByBars()
        NewSet("x", "y", "z")
        G_設定名 = "y"
        Using series As New Form連続処理 With {.連続実行設定名 = New List(Of String)}
            series.Show()
            Dim joined = GetType(Form連続処理).GetMethod("連続実行設定名のパラメータ", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' The current setting starts ticked.
            Assert.Equal("y", joined.Invoke(series, Nothing))
            series.CheckedListBox1.SetItemChecked(1, False)
            Assert.Equal("", joined.Invoke(series, Nothing))
            series.CheckedListBox1.SetItemChecked(2, True)
            series.CheckedListBox1.SetItemChecked(0, True)
            ' z is ticked before x, but the names follow list order, joined by "|".
            Assert.Equal("x|z", joined.Invoke(series, Nothing))
        End Using
    End Sub
End Class
