Public Class ReaderTests
    <Fact>
    Public Sub StartLoadsTreeAndOpensProverbsChapterOfToday()
        TestProgram.Start()
        Ui.Run(Sub()
                   Assert.Equal(39, gApp.tvwChapter.Nodes(0).Nodes.Count)
                   Assert.Equal(27, gApp.tvwChapter.Nodes(1).Nodes.Count)
               End Sub)
        Assert.Contains("Proverbs-" & Now.Day & ":", Ui.Get(Function() gApp.sbrMain.Panels(1).Text))
    End Sub

    <Fact>
    Public Sub ClickingAChapterShowsItsVersesInEachBible()
        TestProgram.SetBible(Function() gApp.miBibles_English)
        TestProgram.OpenChapter("43:3")
        Assert.StartsWith("    1. A teacher of the law came by night", ReaderText())
        TestProgram.SetBible(Function() gApp.miBibles_Tamil)
        Assert.StartsWith("  1. [Ta] a teacher of the law", ReaderText())
        TestProgram.SetBible(Function() gApp.miBibles_Compare)
        Assert.Contains("[Ta] a teacher of the law", ReaderText())
        Assert.Contains("A teacher of the law", ReaderText())
        TestProgram.SetBible(Function() gApp.miBibles_Tamil)
    End Sub
End Class
