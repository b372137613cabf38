Public Class MainTests
    <Fact>
    Public Sub FixStrEscapesBackslashFirstThenBraces()
        Assert.Equal("a\{b\}\\c", Main.FixStr("a{b}\c"))
    End Sub
End Class
