''' <summary>
''' C除外指定: its four-part string form and the rule that 該当検査 applies to a name at a level.
''' </summary>
Public Class ExclusionRuleTests

    <Fact>
    Public Sub StringFormReadsBackAndClampsPositionAndMatch()
        Dim rule As New C除外指定
        rule.From指定文字列("059_old")
        Assert.Equal(0, rule.指定階層)
        Assert.Equal(1, rule.位置)
        Assert.Equal(1, rule.該当)
        Assert.Equal("_old", rule.検査文字)
        Assert.Equal("011_old", rule.To指定文字列())
    End Sub

    <Fact>
    Public Sub MatchesAtTheChosenLevelAndEnd()
        Dim saved = 除外指定.To指定文字列()
        Try
            ' Level 2, head, "is": only names at level 2 starting with "~" match.
            除外指定.From指定文字列("200~")
            Assert.True(除外指定.該当検査("~tmp", 2))
            Assert.False(除外指定.該当検査("~tmp", 1))
            Assert.False(除外指定.該当検査("tmp~", 2))
            ' Every level, tail, "is not": names not ending in "★" match.
            除外指定.From指定文字列("011★")
            Assert.True(除外指定.該当検査("photos", 3))
            Assert.False(除外指定.該当検査("keep★", 1))
        Finally
            除外指定.From指定文字列(saved)
        End Try
    End Sub
End Class
