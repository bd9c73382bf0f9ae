''' <summary>
''' The path forms the program accepts: drive letters, UNC, a single leading backslash (the form runs
''' use under Mono), and the volume-label form [LABEL]:\….
''' </summary>
Public Class PathRuleTests

    <Fact>
    Public Sub NormalFormAndVolumeLabelForm()
        Assert.True(通常形式pathである("C:\data"))
        Assert.True(通常形式pathである("z:\"))
        Assert.True(通常形式pathである("\\server\share"))
        Assert.True(通常形式pathである("\tmp\fc\src"))
        Assert.False(通常形式pathである("[USB]:\data"))
        Assert.False(通常形式pathである("data\x"))
        Assert.False(通常形式pathである(""))

        Assert.Equal("\tmp\fc\src", ボリューム名形式pathを通常pathに("\tmp\fc\src"))
        Assert.Equal("", ボリューム名形式pathを通常pathに("[NO SUCH LABEL]:\data"))
        Assert.Equal("", ボリューム名形式pathを通常pathに("[USB]data"))
    End Sub
End Class
