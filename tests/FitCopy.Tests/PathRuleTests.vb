''' <summary>
''' The path forms the program accepts: drive letters, UNC, a single leading backslash (the form runs
''' use under Mono), and the volume-label form [LABEL]:\….
''' </summary>
Public Class PathRuleTests

    <Fact>
    Public Sub NormalFormAndVolumeLabelForm()
        ' A drive letter, UNC, and a single leading backslash are all normal form. "/…" counts
        ' only where the separator is "/". The label form, a relative path and "" do not.
        Assert.True(通常形式pathである("C:\data"))
        Assert.True(通常形式pathである("z:\"))
        Assert.True(通常形式pathである("\\server\share"))
        Assert.True(通常形式pathである("\tmp\fc\src"))
        Assert.Equal(IO.Path.DirectorySeparatorChar = "/"c, 通常形式pathである("/tmp/fc/src"))
        Assert.False(通常形式pathである("[USB]:\data"))
        Assert.False(通常形式pathである("data\x"))
        Assert.False(通常形式pathである(""))

        ' A normal path passes through unchanged. An unknown label, or a bracket not followed by
        ' ":\", gives "".
        Assert.Equal("\tmp\fc\src", ボリューム名形式pathを通常pathに("\tmp\fc\src"))
        Assert.Equal("", ボリューム名形式pathを通常pathに("[NO SUCH LABEL]:\data"))
        Assert.Equal("", ボリューム名形式pathを通常pathに("[USB]data"))
    End Sub

    <Fact>
    Public Sub FileNamesQuotesAndCommandLineSwitches()
        ' Each character forbidden in file names becomes its fullwidth form, and names without any
        ' stay as they are. LogPath builds the log's file name with this.
        Assert.Equal("a￥b：c＊d？e" & ChrW(&HFF02) & "f＜g＞h｜i／j", 禁止文字を全角化("a\b:c*d?e""f<g>h|i/j"))
        Assert.Equal("plain.txt", 禁止文字を全角化("plain.txt"))
        ' QstrQ quotes only a string with a space. Q除去Q strips a matched pair of quotes but leaves
        ' a lone leading quote in place.
        Assert.Equal("""a b""", QstrQ("a b"))
        Assert.Equal("ab", QstrQ("ab"))

        Using main As New Form1
            Dim unquote = GetType(Form1).GetMethod("Q除去Q", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Assert.Equal("x y", unquote.Invoke(main, {"""x y"""}))
            Assert.Equal("""x", unquote.Invoke(main, {"""x"}))

            G_元フォルダ = "\my src" : G_先フォルダ = "\dst"
            G_削除指示 = True : G_ごみ箱に削除したファイルを残さない = False
            G_適用COPYする = True : G_適用サイズ = "3"
            G_短切COPYする = True : G_短切サイズ = "2"
            G_選抜する = True : G_対象指定文字列 = "a b|c"
            G_除外する = True : 除外指定.From指定文字列("201~")
            ' The order is source (quoted for its space), destination, then switches: /T and /K
            ' take the sizes, /S the quoted list, and /X the exclusion string.
            Assert.Equal("""\my src"" \dst /PURG /T3 /K2 /S""a b|c"" /X201~", main.パラメータ文字列作成())
            G_ごみ箱に削除したファイルを残さない = True
            G_適用COPYする = False : G_短切COPYする = False : G_選抜する = False : G_除外する = False
            ' /PURG becomes /PURGE once G_ごみ箱に削除したファイルを残さない is True, and switches whose flags are
            ' off are left out.
            Assert.Equal("""\my src"" \dst /PURGE", main.パラメータ文字列作成())
            除外指定.From指定文字列("111★")
        End Using
    End Sub
End Class
