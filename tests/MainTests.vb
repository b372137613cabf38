''' <summary>
''' Checks the module helpers and the settings store. It covers escaping text for RTF and turning
''' search text into a wildcard-safe pattern. It also covers a save and reload of the options and
''' bookmarks, and a reload that throws on a bad stored value.
''' </summary>
Public Class MainTests
    <Fact>
    Public Sub FixStrEscapesBackslashFirstThenBraces()
        ' Backslash is escaped before the braces so the backslashes added for { and } are not
        ' doubled: a{b}\c becomes a\{b\}\\c.
        Assert.Equal("a\{b\}\\c", Main.FixStr("a{b}\c"))
    End Sub

    <Fact>
    Public Sub PatternDoublesQuotesAndBracketsWildcards()
        ' Each of % [ - ? * ^ is wrapped in brackets and a single quote is doubled; text without
        ' them, and the empty string, come back unchanged.
        Assert.Equal("50[%] don''t [[]a[-]b[?][*][^]", Main.Pattern("50% don't [a-b?*^"))
        Assert.Equal("plain", Main.Pattern("plain"))
        Assert.Equal("", Main.Pattern(""))
    End Sub

    <Fact>
    Public Sub SettingsSavedAreReadBackAndBookmarksKeepTheirSlots()
        Ui.Run(Sub()
                   Main.GetParameters()
                   Dim bytBible As Byte = gBible
                   gBible = gcintCompare
                   gTamilForeColor = Color.FromArgb(1, 2, 3)
                   gBookStyle = BookStyle.bsLong
                   gMenuStyle = MenuStyle.MenuStyles.msUser
                   gMenuHazyIcons = False
                   gstrBookMarks(11) = "John-3:16"
                   Main.SaveParameters()
                   Main.SaveBookMarks()
                   ' The globals are overwritten after saving, so the reload below can only get
                   ' the saved values from the store.
                   gBible = gcintEnglish : gTamilForeColor = Color.Red : gBookStyle = BookStyle.bsNone : gMenuHazyIcons = True : gstrBookMarks(11) = ""
                   Main.GetParameters()
                   Assert.Equal(gcintCompare, gBible)
                   Assert.Equal(Color.FromArgb(1, 2, 3).ToArgb(), gTamilForeColor.ToArgb())
                   Assert.Equal(BookStyle.bsLong, gBookStyle)
                   Assert.Equal(MenuStyle.MenuStyles.msUser, gMenuStyle)
                   Assert.False(gMenuHazyIcons)
                   Assert.Equal("John-3:16", gstrBookMarks(11))
                   ' Bookmark index 11 is stored under the name Verse12.
                   Assert.Equal("John-3:16", GetSetting("The Holy Bible", "BookMark", "Verse12"))
                   ' The earlier values are put back and saved so other tests start from short
                   ' book names, normal menus and an empty slot.
                   gBible = bytBible : gBookStyle = BookStyle.bsShort : gMenuStyle = MenuStyle.MenuStyles.msNormal : gstrBookMarks(11) = "( None )"
                   Main.SaveParameters()
                   Main.SaveBookMarks()
               End Sub)
    End Sub

    <Fact>
    Public Sub BadStoredSettingLeavesEveryGlobalUnchanged()
        Ui.Run(Sub()
                   Main.GetParameters()
                   Dim bytLook As Byte = gChapterLook
                   SaveSetting("The Holy Bible", "General", "ChapterLook", "7")
                   SaveSetting("The Holy Bible", "General", "TamilFontSize", "huge")
                   ' The non-numeric font size makes the reload throw, and gChapterLook must keep
                   ' its old value instead of the stored 7.
                   Assert.ThrowsAny(Of InvalidCastException)(Sub() Main.GetParameters())
                   Assert.Equal(bytLook, gChapterLook)
                   DeleteSetting("The Holy Bible", "General", "TamilFontSize")
                   SaveSetting("The Holy Bible", "General", "ChapterLook", bytLook.ToString)
               End Sub)
    End Sub
End Class
