Public Class ReaderTests
    <Fact>
    Public Sub StartOpensProverbsChapterOfTodayAndCloseAsksFirst()
        TestProgram.Start()
        Ui.Run(Sub()
                   Dim fBible As New frmBible
                   fBible.Show()
                   Assert.Equal(39, fBible.tvwChapter.Nodes(0).Nodes.Count)
                   Assert.Equal(27, fBible.tvwChapter.Nodes(1).Nodes.Count)
                   Assert.Equal("20:" & Now.Day, CStr(fBible.tvwChapter.SelectedNode.Tag))
                   Assert.Equal("Proverbs-" & Now.Day & ":1", fBible.sbrMain.Panels(1).Text)
                   Ui.Answer(DialogResult.Cancel)
                   fBible.mnuFile_Exit.PerformClick()
                   Assert.False(fBible.IsDisposed)
                   Ui.Answer(DialogResult.OK)
                   fBible.Close()
                   Assert.True(fBible.IsDisposed)
               End Sub)
        Assert.Contains(Ui.Asked, Function(q) q.Contains("Application Running Time: 00:00:0"))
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
