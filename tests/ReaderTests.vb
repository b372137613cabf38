''' <summary>
''' Checks the reader window itself: the book tree and the chapter shown at start, and a chapter in
''' the English, Tamil and compare Bibles. It also covers moving by chapter and book through menu
''' and toolbar, zoom, the View menu, and the status timer. The last test shows how chapter looks
''' and book styles shape each verse line. All tests move the one shared main form through
''' TestProgram, so each sets the Bible and chapter it needs and puts changed globals back.
''' </summary>
Public Class ReaderTests
    <Fact>
    Public Sub StartOpensProverbsChapterOfTodayAndCloseAsksFirst()
        TestProgram.Start()
        Ui.Run(Sub()
                   ' A second main form is made here so its start-up state and closing can be
                   ' checked without touching the shared gApp.
                   Dim fBible As New frmBible
                   fBible.Show()
                   ' The first tree node holds 39 books and the second 27, and the start chapter
                   ' is Proverbs with today's day of the month as its number.
                   Assert.Equal(39, fBible.tvwChapter.Nodes(0).Nodes.Count)
                   Assert.Equal(27, fBible.tvwChapter.Nodes(1).Nodes.Count)
                   Assert.Equal("20:" & Now.Day, CStr(fBible.tvwChapter.SelectedNode.Tag))
                   Assert.Equal("Proverbs-" & Now.Day & ":1", fBible.sbrMain.Panels(1).Text)
                   ' Cancel on the exit question keeps the form open, while OK lets Close dispose
                   ' it.
                   Ui.Answer(DialogResult.Cancel)
                   fBible.mnuFile_Exit.PerformClick()
                   Assert.False(fBible.IsDisposed)
                   Ui.Answer(DialogResult.OK)
                   fBible.Close()
                   Assert.True(fBible.IsDisposed)
               End Sub)
        ' The question shows the running time, which here must still be under ten seconds.
        Assert.Contains(Ui.Asked, Function(q) q.Contains("Application Running Time: 00:00:0"))
    End Sub

    <Fact>
    Public Sub ClickingAChapterShowsItsVersesInEachBible()
        TestProgram.SetBible(Function() gApp.miBibles_English)
        TestProgram.OpenChapter("43:3")
        ' English verses are indented by four spaces before the number and Tamil by two, while
        ' compare mode shows both texts.
        Assert.StartsWith("    1. A teacher of the law came by night", ReaderText())
        TestProgram.SetBible(Function() gApp.miBibles_Tamil)
        Assert.StartsWith("  1. [Ta] a teacher of the law", ReaderText())
        TestProgram.SetBible(Function() gApp.miBibles_Compare)
        Assert.Contains("[Ta] a teacher of the law", ReaderText())
        Assert.Contains("A teacher of the law", ReaderText())
        ' Tamil is set back at the end as the Bible selected for later tests.
        TestProgram.SetBible(Function() gApp.miBibles_Tamil)
    End Sub

    <Fact>
    Public Sub MenuAndToolbarMoveBetweenChaptersAndBooks()
        TestProgram.OpenChapter("20:15")
        Ui.Run(Sub() gApp.mnuBible_NextChapter.PerformClick())
        Assert.Equal("20:16", SelectedTag())
        ' The toolbar buttons are driven through the toolbar's button click, with the button
        ' passed as the clicked one.
        Ui.Run(Sub() Ui.Raise(gApp.tbrMain, "OnButtonClick", New ToolBarButtonClickEventArgs(gApp.btnPreviousChapter)))
        Assert.Equal("20:15", SelectedTag())
        Ui.Run(Sub() gApp.mnuBible_NextBook.PerformClick())
        Assert.Equal("21:1", SelectedTag())
        Ui.Run(Sub() Ui.Raise(gApp.tbrMain, "OnButtonClick", New ToolBarButtonClickEventArgs(gApp.btnPreviousBook)))
        ' Previous Book from 21:1 goes to chapter 1 of book 20.
        Assert.Equal("20:1", SelectedTag())
        ' Previous Chapter on the first chapter of a book goes to the last chapter of the book
        ' before, 20:1 to 19:150, and the status bar follows.
        Ui.Run(Sub() gApp.mnuBible_PreviousChapter.PerformClick())
        Assert.Equal("19:150", SelectedTag())
        Assert.Equal("Psalms-150:1", Ui.Get(Function() gApp.sbrMain.Panels(1).Text))
    End Sub

    <Fact>
    Public Sub NavigationCrossesAndStopsAtTheEndsOfTheTestaments()
        ' 39:4 is the last chapter of the first testament. Next Chapter and Next Book both cross
        ' to 40:1, and Previous Book from 40:1 returns to 39:1.
        TestProgram.OpenChapter("39:4")
        Ui.Run(Sub() gApp.mnuBible_NextChapter.PerformClick())
        Assert.Equal("40:1", SelectedTag())
        Ui.Run(Sub() gApp.mnuBible_PreviousChapter.PerformClick())
        Assert.Equal("39:4", SelectedTag())
        Ui.Run(Sub() gApp.mnuBible_NextBook.PerformClick())
        Assert.Equal("40:1", SelectedTag())
        Ui.Run(Sub() gApp.mnuBible_PreviousBook.PerformClick())
        Assert.Equal("39:1", SelectedTag())
        ' At 66:22 Next Chapter, and at 1:1 Previous Book, leave the selection where it is.
        TestProgram.OpenChapter("66:22")
        Ui.Run(Sub() gApp.mnuBible_NextChapter.PerformClick())
        Assert.Equal("66:22", SelectedTag())
        TestProgram.OpenChapter("1:1")
        Ui.Run(Sub() gApp.mnuBible_PreviousBook.PerformClick())
        Assert.Equal("1:1", SelectedTag())
    End Sub

    <Fact>
    Public Sub ZoomComboSetsTheReadersZoom()
        TestProgram.OpenChapter("20:2")
        Ui.Run(Sub()
                   ' Combo indexes map to zoom factors: 0 to 0.5, 4 to 1.5, and 5 to 1.75, shown
                   ' as 175%. Index 2 is restored at the end.
                   gApp.cbZoom.SelectedIndex = 0
                   Assert.Equal(0.5F, gApp.rtfChapter.ZoomFactor)
                   gApp.cbZoom.SelectedIndex = 4
                   Assert.Equal(1.5F, gApp.rtfChapter.ZoomFactor)
                   gApp.cbZoom.SelectedIndex = 5
                   Assert.Equal("175%", gApp.cbZoom.Text)
                   Assert.Equal(1.75F, gApp.rtfChapter.ZoomFactor)
                   gApp.cbZoom.SelectedIndex = 2
               End Sub)
    End Sub

    <Fact>
    Public Sub ViewMenuHidesTheTreeAndFoldsIt()
        TestProgram.OpenChapter("20:2")
        Ui.Run(Sub()
                   gApp.mnuView_BooksAndChapters.PerformClick()
                   Assert.False(gApp.tvwChapter.Visible)
                   ' With the tree hidden the reader's left edge is 15; with the tree shown it is
                   ' the tree's width plus 15.
                   Assert.Equal(15, gApp.rtfChapter.Left)
                   gApp.mnuView_BooksAndChapters.PerformClick()
                   Assert.True(gApp.tvwChapter.Visible)
                   Assert.Equal(gApp.tvwChapter.Width + 15, gApp.rtfChapter.Left)
                   gApp.mnuView_CollapseAll.PerformClick()
                   Assert.False(gApp.tvwChapter.Nodes(0).IsExpanded)
                   ' Expand All must open nodes as deep as the 27th book of the second testament,
                   ' and Collapse Selected must then close the selected node.
                   gApp.mnuView_ExpandSelected.PerformClick()
                   gApp.mnuView_ExpandAll.PerformClick()
                   Assert.True(gApp.tvwChapter.Nodes(1).Nodes(26).IsExpanded)
                   gApp.mnuView_CollapseSelected.PerformClick()
                   Assert.False(gApp.tvwChapter.SelectedNode.IsExpanded)
               End Sub)
    End Sub

    <Fact>
    Public Sub TimerShowsClockDateAndRunningTimeOrTheProgressBar()
        TestProgram.Start()
        Ui.Run(Sub()
                   ' One tick shows the time as two-digit hours, minutes and seconds, and the next
                   ' panel starts with the date as dd-MMM-yyyy.
                   Ui.Invoke(gApp, "tmrBible_Tick", gApp.tmrBible, EventArgs.Empty)
                   Assert.Matches("^\d\d:\d\d:\d\d$", gApp.sbrMain.Panels(2).Text)
                   Assert.Equal(Format(Now, "dd-MMM-yyyy"), gApp.sbrMain.Panels(3).Text.Substring(0, 11))
                   gApp.Status(True)
                   Assert.True(gApp.pbStatus.Visible)
                   ' With the progress bar shown, a tick leaves its value at 20.
                   Ui.Invoke(gApp, "tmrBible_Tick", gApp.tmrBible, EventArgs.Empty)
                   Assert.Equal(20, gApp.pbStatus.Value)
                   gApp.Status(False)
                   Assert.False(gApp.pbStatus.Visible)
               End Sub)
    End Sub
    ''' <summary>First lines of John 3 in a chapter look and book style, drawn as the reader does.</summary>
    Private Shared Function Look(ByVal item As Func(Of MenuItem), ByVal bytLook As Byte, ByVal bsStyle As BookStyle) As String()
        ' Sets the Bible, look and style, then opens 43:2 before 43:3 so that 43:3 is a real
        ' change of selection and is drawn with the new settings. The text is split at LF, and the
        ' globals go back to look 0 and short style before the lines are returned.
        TestProgram.SetBible(item)
        Ui.Run(Sub()
                   gChapterLook = bytLook
                   gBookStyle = bsStyle
               End Sub)
        TestProgram.OpenChapter("43:2")
        TestProgram.OpenChapter("43:3")
        Dim astrLines() As String = ReaderText().Split(ChrW(10))
        Ui.Run(Sub()
                   gChapterLook = 0
                   gBookStyle = BookStyle.bsShort
               End Sub)
        Return astrLines
    End Function

    <Fact>
    Public Sub ChapterLooksAndBookStylesShapeTheVerses()
        Dim english As Func(Of MenuItem) = Function() gApp.miBibles_English
        ' Look 0 indents a numbered verse, 1 puts the short reference in front, 2 puts the long
        ' one in brackets, and 3 puts the number after the text. Look 5 puts the reference on its
        ' own line above the numbered verse.
        Assert.Equal("    1. A teacher of the law came by night with questions.", Look(english, 0, BookStyle.bsShort)(0))
        Assert.Equal("Joh 3:1 A teacher of the law came by night with questions.", Look(english, 1, BookStyle.bsShort)(0))
        Assert.Equal("(John 3:1) A teacher of the law came by night with questions.", Look(english, 2, BookStyle.bsLong)(0))
        Assert.Equal("A teacher of the law came by night with questions.1", Look(english, 3, BookStyle.bsNone)(0))
        Assert.Equal(New String() {"Joh 3:1", "1. A teacher of the law came by night with questions."}, Look(english, 5, BookStyle.bsShort).Take(2).ToArray())
        ' In compare mode at look 0 the Tamil verse carries the number, and the English line
        ' follows it indented by two spaces.
        Dim astrCompare() As String = Look(Function() gApp.miBibles_Compare, 0, BookStyle.bsShort)
        Assert.Equal("1. [Ta] a teacher of the law came by night with questions.", astrCompare(0))
        Assert.Equal("  A teacher of the law came by night with questions.", astrCompare(1))
        TestProgram.SetBible(Function() gApp.miBibles_Tamil)
    End Sub
End Class
