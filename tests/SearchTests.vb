''' <summary>
''' Drives the search dialog and the quick search on the reader's context menu in the English, Tamil
''' and compare Bibles. Search opens the dialog from the Bible menu, sets the match type, the
''' optional range and the partial and exclude options, then types the text and clicks Search. Found
''' reads the result count and closes the dialog, so each search gets a fresh form. Accepted results
''' fill the main form's result list, where menu commands step through them, show them in the reader
''' or clear them.
''' </summary>
Public Class SearchTests
    ''' <summary>Opens Bible > Search in English and searches as a user would; returns the form.</summary>
    Private Shared Function Search(ByVal strText As String, ByVal rbType As Func(Of frmSearch, RadioButton), Optional ByVal blnPartial As Boolean = False, Optional ByVal strExclude As String = "", Optional ByVal rbRange As Func(Of frmSearch, RadioButton) = Nothing) As frmSearch
        TestProgram.SetBible(Function() gApp.miBibles_English)
        ' The form is looked up only after the menu click has returned, and it stays open for the
        ' caller.
        Ui.Run(Sub() gApp.mnuBible_Search.PerformClick())
        Return Ui.Get(Function()
                          Dim fSearch As frmSearch = Ui.OpenForm(Of frmSearch)()
                          ' The options are set before the text and the button click so the search
                          ' runs with them already in place.
                          rbType(fSearch).Checked = True
                          If rbRange IsNot Nothing Then rbRange(fSearch).Checked = True
                          fSearch.cbPartial.Checked = blnPartial
                          fSearch.tbExclude.Text = strExclude
                          fSearch.cboFind.Text = strText
                          fSearch.btnSearch.PerformClick()
                          Return fSearch
                      End Function)
    End Function

    Private Shared Function Found(ByVal fSearch As frmSearch) As Integer
        Return Ui.Get(Function()
                          Dim intCount As Integer = fSearch.lvwResult.Items.Count
                          ' Closing the form here means each Found call leaves no search form open
                          ' behind it.
                          fSearch.Close()
                          Return intCount
                      End Function)
    End Function

    <Fact>
    Public Sub SearchFindsHighlightsKeepsHistoryAndAcceptFillsTheResultList()
        Dim fSearch As frmSearch = Search("wise heart", Function(f) f.rbAllWords)
        Ui.Run(Sub()
                   ' All words of "wise heart" match 16 verses in 16 chapters, and the caption
                   ' reports 2 words.
                   Assert.Equal(16, fSearch.lvwResult.Items.Count)
                   Assert.StartsWith("From 16 Chapter(s), 16 verses found. 2 word(s).", fSearch.lblResult.Text)
                   ' The found words are shown in bold in the verse preview.
                   fSearch.rtfVerse.Select(fSearch.rtfVerse.Text.IndexOf("wise heart"), 4)
                   Assert.True(fSearch.rtfVerse.SelectionFont.Bold)
                   ' The searched text is added to the history list of the find box.
                   Assert.Contains("wise heart", fSearch.cboFind.Items.Cast(Of String)())
                   Dim blnClickable As Boolean = True
                   ' While the wait caption is showing, the Search button must not be selectable;
                   ' afterwards it must be selectable again. Starting at True makes the check fail
                   ' as well if the caption never appears.
                   AddHandler fSearch.lblResult.TextChanged, Sub() If fSearch.lblResult.Text = "Please wait, Searching ..." Then blnClickable = fSearch.btnSearch.CanSelect
                   fSearch.btnSearch.PerformClick()
                   Assert.False(blnClickable)
                   Assert.True(fSearch.btnSearch.CanSelect)
                   ' Accept copies the 16 results into the main form's list and selects the first
                   ' one, whose chapter is then the one selected in the tree.
                   fSearch.btnAccept.PerformClick()
                   Assert.Equal(16, gApp.cboResult.Items.Count)
                   Assert.Equal(0, gApp.cboResult.SelectedIndex)
               End Sub)
        Dim strFirst As String = Ui.Get(Function() gApp.cboResult.Text)
        ' A result reads as the short book name with chapter and verse, so its chapter number
        ' picks out the tree tag under book 20.
        Assert.Matches("^Pro-\d+:\d+$", strFirst)
        Assert.Equal("20:" & strFirst.Split("-"c, ":"c)(1), SelectedTag())
    End Sub

    <Fact>
    Public Sub AllAnyPhrasePartialExcludeAndRangeGiveTheirOwnResults()
        ' Any word finds 17 verses against 16 for all words. Word order counts only for a phrase,
        ' so "heart wise" finds none as a phrase.
        Assert.Equal(17, Found(Search("wise heart", Function(f) f.rbAnyWord)))
        Assert.Equal(16, Found(Search("heart wise", Function(f) f.rbAllWords)))
        Assert.Equal(0, Found(Search("heart wise", Function(f) f.rbPhrase)))
        ' Without partial, the fragment "ight" matches nothing; with partial it matches more
        ' verses than the whole word "light".
        Assert.Equal(0, Found(Search("ight", Function(f) f.rbAllWords)))
        Assert.True(Found(Search("ight", Function(f) f.rbAllWords, blnPartial:=True)) > Found(Search("light", Function(f) f.rbAllWords)))
        ' Excluding "morning" leaves 3 of the "light" verses.
        Assert.Equal(3, Found(Search("light", Function(f) f.rbAllWords, strExclude:="morning")))
        ' Doubled and trailing spaces between the words change nothing, and the count stays at 17.
        Assert.Equal(17, Found(Search("wise  heart ", Function(f) f.rbAnyWord)))
        Dim fPhrase As frmSearch = Search("for the winter", Function(f) f.rbPhrase)
        ' A phrase search reports hits in its caption, 16 hits in 16 verses here.
        Assert.EndsWith(" 16 verses found. 16 Hits.", Ui.Get(Function() fPhrase.lblResult.Text))
        Found(fPhrase)
        ' Limiting "light" to one testament gives 3 verses in the new and 16 in the old.
        Assert.Equal(3, Found(Search("light", Function(f) f.rbAllWords, rbRange:=Function(f) f.rbNewTestament)))
        Assert.Equal(16, Found(Search("light", Function(f) f.rbAllWords, rbRange:=Function(f) f.rbOldTestament)))
    End Sub

    <Fact>
    Public Sub SearchResultMenuStepsShowsAndClearsTheResults()
        Dim fSearch As frmSearch = Search("river", Function(f) f.rbAllWords)
        Ui.Run(Sub() fSearch.btnAccept.PerformClick())
        Ui.Run(Sub()
                   Dim intCount As Integer = gApp.cboResult.Items.Count
                   Assert.True(intCount > 2)
                   ' Previous on the first result stays at index 0, and Next then moves to 1.
                   gApp.mnuBible_SearchResult_Previous.PerformClick()
                   Assert.Equal(0, gApp.cboResult.SelectedIndex)
                   gApp.mnuBible_SearchResult_Next.PerformClick()
                   Assert.Equal(1, gApp.cboResult.SelectedIndex)
                   gApp.mnuBible_SearchResult_Show.PerformClick()
                   ' Show writes one line per result, each with a "(Pro " reference, so the number
                   ' of lines holding "river" equals the result count.
                   Assert.Equal(intCount, gApp.rtfChapter.Lines.Count(Function(l) l.Contains("river")))
                   Assert.Contains("(Pro ", gApp.rtfChapter.Text)
                   ' Even with a leading space in the search text, Show must display "green" and
                   ' let no backslash from the RTF appear as text.
                   gApp.mstrSearch = " green"
                   gApp.mnuBible_SearchResult_Show.PerformClick()
                   Assert.Contains("green", gApp.rtfChapter.Text)
                   Assert.DoesNotContain("\", gApp.rtfChapter.Text)
                   ' Clear empties the result list.
                   gApp.mnuBible_SearchResult_Clear.PerformClick()
                   Assert.Equal(0, gApp.cboResult.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub QuickSearchSearchesTheWordUnderTheMouse()
        TestProgram.SetBible(Function() gApp.miBibles_English)
        TestProgram.OpenChapter("43:3")
        Ui.Run(Sub()
                   ' The menu caption names the word under the pointer, and the status bar shows
                   ' the word too. The New Testament quick search then opens the dialog with that
                   ' range and one result.
                   Assert.Equal("&Quick Search on: wind", MenuOnRightClick("wind"))
                   Assert.Equal("wind", gApp.sbrMain.Panels(0).Text)
                   gApp.miQuickSearch_NewTestament.PerformClick()
                   Dim fSearch As frmSearch = Ui.OpenForm(Of frmSearch)()
                   Assert.True(fSearch.rbNewTestament.Checked)
                   Assert.Equal(1, fSearch.lvwResult.Items.Count)
                   fSearch.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub RightClickOnAVerseNumberShowsNoMenu()
        TestProgram.SetBible(Function() gApp.miBibles_English)
        TestProgram.OpenChapter("43:3")
        Ui.Run(Sub()
                   gApp.miQuickSearch.Text = "unchanged"
                   ' A right click on a verse number puts the number in the status bar but leaves
                   ' the menu caption as it was set.
                   RightClickOn("3. ")
                   Assert.Equal("3", gApp.sbrMain.Panels(0).Text)
                   Assert.Equal("unchanged", gApp.miQuickSearch.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub QuickSearchMenuHidesATamilWordBehindSpaces()
        TestProgram.SetBible(Function() gApp.miBibles_Tamil)
        TestProgram.OpenChapter("43:3")
        Ui.Run(Sub()
                   ' In the Tamil Bible the caption ends in seven spaces, the length of "teacher",
                   ' while the status bar still shows the word.
                   Assert.Equal("&Quick Search: " & Space(7), MenuOnRightClick("teacher"))
                   Assert.Equal("teacher", gApp.sbrMain.Panels(0).Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub QuickSearchInCompareModeFollowsTheTamilFontOfTheWord()
        TestProgram.SetBible(Function() gApp.miBibles_Compare)
        TestProgram.OpenChapter("43:3")
        Ui.Run(Sub()
                   MenuOnRightClick("teacher")
                   ' The right click leaves the word selected in the Tamil Bible font, and the
                   ' whole-Bible quick search then opens set to Tamil and finds results.
                   Assert.Equal("Tamil Bible", gApp.rtfChapter.SelectionFont.Name)
                   gApp.miQuickSearch_WholeBible.PerformClick()
                   Dim fSearch As frmSearch = Ui.OpenForm(Of frmSearch)()
                   Assert.Equal("Tamil", fSearch.chkLanguage.Text)
                   Assert.True(fSearch.lvwResult.Items.Count > 0)
                   fSearch.Close()
               End Sub)
        ' Tamil is set back for the tests that follow.
        TestProgram.SetBible(Function() gApp.miBibles_Tamil)
    End Sub

    ''' <summary>Right-clicks the text and returns the quick search caption of the menu that pops up.</summary>
    Private Shared Function MenuOnRightClick(ByVal strText As String) As String
        ' The caption is captured when the context menu shows, so strMenu stays Nothing if no menu
        ' appears.
        Dim strMenu As String = Nothing
        Ui.WhenMenuShown(gApp.cmnuChapter, Sub() strMenu = gApp.miQuickSearch.Text)
        RightClickOn(strText)
        Return strMenu
    End Function

    Private Shared Sub RightClickOn(ByVal strText As String)
        ' The click aims at the second character of the first match; if the text is missing,
        ' IndexOf gives -1 and the aim falls on character 0.
        Dim intAt As Integer = gApp.rtfChapter.Text.IndexOf(strText) + 1
        Dim pt As Point = gApp.rtfChapter.GetPositionFromCharIndex(intAt)
        ' The point is moved 2 pixels right and down from the character's top-left corner so that
        ' the click falls inside it.
        Ui.Raise(gApp.rtfChapter, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, pt.X + 2, pt.Y + 2, 0))
    End Sub
End Class
