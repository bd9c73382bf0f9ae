<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The settings set file (C_設定2): one line a setting, the name, a tab, then 14 fields.
''' </summary>
Public Class SettingsFileTests
    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own empty temp file.
    ''' </summary>
    Private ReadOnly file As String = Path.GetTempFileName()

    <Fact>
    Public Sub SavedSettingReadsBackFromTheFile()
        G_元フォルダ = "\src" : G_先フォルダ = "\dst"
        G_削除指示 = True : G_ごみ箱に削除したファイルを残さない = False
        G_適用COPYする = True : G_適用サイズ = "3M"
        G_短切COPYする = False : G_短切サイズ = "2K"
        G_空虚COPYする = True : G_フォルダのみの空虚COPY = True
        G_選抜する = True : G_対象指定文字列 = "a|b*"
        G_除外する = True : 除外指定.From指定文字列("201末")
        Dim sets As New C_設定2
        sets.登録("job")
        sets.Write(file)

        ' Every global is cleared first, so any value seen after G取得 can only have come from the
        ' file.
        G_元フォルダ = "" : G_先フォルダ = "" : G_削除指示 = False : G_適用COPYする = False
        G_適用サイズ = "" : G_短切サイズ = "" : G_空虚COPYする = False : G_フォルダのみの空虚COPY = False
        G_選抜する = False : G_対象指定文字列 = "" : G_除外する = False : 除外指定.From指定文字列("111★")
        Dim loaded As New C_設定2
        loaded.load(file)
        ' G取得 copies the named setting back into the globals and sets G_設定名.
        Assert.True(loaded.G取得("job"))

        Assert.Equal("job", G_設定名)
        Assert.Equal({"\src", "\dst", "3M", "2K", "a|b*", "201末"},
                     {G_元フォルダ, G_先フォルダ, G_適用サイズ, G_短切サイズ, G_対象指定文字列, 除外指定.To指定文字列()})
        Assert.Equal({True, False, True, False, True, True, True, True},
                     {G_削除指示, G_ごみ箱に削除したファイルを残さない, G_適用COPYする, G_短切COPYする,
                      G_空虚COPYする, G_フォルダのみの空虚COPY, G_選抜する, G_除外する})
        ' One line per setting, with 14 tab-separated fields after the name.
        Assert.Equal(1, TextRead(file).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Length)
        Assert.Equal(14, Split(TextRead(file).TrimEnd(), vbTab).Length - 1)
    End Sub

    <Fact>
    Public Sub RepeatedNameKeepsTheLastLineAndShortLineFails()
        Dim fields = "\a" & vbTab & "\b" & vbTab & "False" & vbTab & "10M" & vbTab & "True" & vbTab & "True" &
                     vbTab & "False" & vbTab & "111★" & vbTab & "False" & vbTab & "" & vbTab & "False" & vbTab & "1M" &
                     vbTab & "False" & vbTab & "False"
        ' The file has two lines named x (the first with \old), an empty line between them, and a
        ' "short" line with only three fields.
        TextWrite(file, "x" & vbTab & fields.Replace("\b", "\old") & vbCrLf & vbCrLf & "x" & vbTab & fields & vbCrLf &
                  "short" & vbTab & "\a" & vbTab & "\b" & vbTab & "False" & vbCrLf)
        Dim sets As New C_設定2
        sets.load(file)

        ' Each name is listed once, in the order it first appears. The later x line wins, giving
        ' \b.
        Assert.Equal({"x", "short"}, sets.GetNames())
        Assert.True(sets.G取得("x"))
        Assert.Equal("\b", G_先フォルダ)
        Assert.True(G_削除指示)

        ' A short line is still listed, but G取得 returns False. It sets G_設定名 and resets the flags
        ' to False, even though x had just set 削除指示 True.
        Assert.False(sets.G取得("short"))
        Assert.Equal("short", G_設定名)
        Assert.False(G_削除指示)
        Assert.False(G_ごみ箱に削除したファイルを残さない)
        Assert.False(sets.G取得("missing"))
    End Sub
End Class
