''' <summary>
''' Runs the third bookmark slot through a full cycle on the shared main form: clear it, decline and
''' then accept storing a verse, jump back to it from another chapter and clear it again, checking
''' the menu caption and the BookMark Verse3 setting at each step.
''' </summary>
Public Class BookmarkTests
    <Fact>
    Public Sub EmptySlotStoresTheVerseAfterConfirmingAndAFilledSlotJumpsToIt()
        TestProgram.OpenChapter("20:9")
        Ui.Run(Sub()
                   gApp.mnuBible_Bookmarks_Clear.PerformClick()
                   Assert.Equal("( None )", gApp.mnuBible_Bookmark3.Text)
                   Ui.Answer(DialogResult.No)
                   gApp.mnuBible_Bookmark3.PerformClick()
                   Assert.Equal("( None )", gApp.mnuBible_Bookmark3.Text)
                   ' With Yes as the answer, the empty slot takes verse 1 of the open chapter, so
                   ' tag 20:9 gives Proverbs-9:1.
                   Ui.Answer(DialogResult.Yes)
                   gApp.mnuBible_Bookmark3.PerformClick()
                   Assert.Equal("Proverbs-9:1", gApp.mnuBible_Bookmark3.Text)
                   Assert.Equal("Proverbs-9:1", GetSetting("The Holy Bible", "BookMark", "Verse3"))
               End Sub)
        TestProgram.OpenChapter("43:3")
        Ui.Run(Sub() gApp.mnuBible_Bookmark3.PerformClick())
        Assert.Equal("20:9", SelectedTag())
        Ui.Answer(DialogResult.Yes)
        Ui.Run(Sub() gApp.mnuBible_Bookmarks_Clear.PerformClick())
        ' After clearing, the stored setting holds the empty caption itself rather than nothing.
        Assert.Equal("( None )", GetSetting("The Holy Bible", "BookMark", "Verse3"))
    End Sub
End Class
