''' <summary>
''' Covers the Options dialog and the owner-drawn menus. InOptions starts the program and clicks
''' Tools &gt; Options with the given action working on the dialog, so each choice and button press
''' happens while the dialog is up. The asserts afterwards read the globals, the Bibles menu checks
''' and the General settings that OK, Cancel and Default leave behind. The last test paints menu
''' items in every style and compares the pixels.
''' </summary>
Public Class OptionsTests
    Private Shared Sub InOptions(ByVal action As Action(Of frmOptions))
        TestProgram.Start()
        Ui.WhenOpen("frmOptions", Sub(frm) action(DirectCast(frm, frmOptions)))
        Ui.Run(Sub() gApp.mnuTools_Options.PerformClick())
    End Sub

    <Fact>
    Public Sub OkSavesTheChoicesDefaultResetsAndCancelKeeps()
        Dim strPreview As String = Nothing
        InOptions(Sub(f)
                      f.cboChapterLook.SelectedIndex = 1
                      ' The preview is read right after the look changes, and it must later
                      ' contain a verse reference such as "53:5 ".
                      strPreview = f.rtfPreview.Text
                      f.cboBible.SelectedIndex = 0
                      f.rbLong.Checked = True
                      f.rbBCUser.Checked = True
                      f.cboMenuStyle.SelectedIndex = 2
                      f.btnOK.PerformClick()
                  End Sub)
        ' Pressing OK a second time without changes must keep everything the first OK stored.
        InOptions(Sub(f) f.btnOK.PerformClick())
        Assert.Contains("53:5 ", strPreview)
        Ui.Run(Sub()
                   ' Bible index 0 becomes English, stored as "1". Menu style index 2 becomes
                   ' msXpOlive, and the user colour button gives book colour 1.
                   Assert.Equal(gcintEnglish, gBible)
                   Assert.True(gApp.miBibles_English.Checked)
                   Assert.Equal(1, CInt(gChapterLook))
                   Assert.Equal(BookStyle.bsLong, gBookStyle)
                   Assert.Equal(1, CInt(gBookColor))
                   Assert.Equal(MenuStyle.MenuStyles.msXpOlive, gMenuStyle)
                   Assert.Equal("1", GetSetting("The Holy Bible", "General", "Bible"))
               End Sub)
        InOptions(Sub(f)
                      f.cboBible.SelectedIndex = 2
                      f.btnCancel.PerformClick()
                  End Sub)
        ' Cancel must leave gBible at English even though another Bible was picked in the dialog.
        Assert.Equal(gcintEnglish, Ui.Get(Function() gBible))
        InOptions(Sub(f) f.btnDefault.PerformClick())
        Ui.Run(Sub()
                   ' Default takes effect at once: Tamil, look 0 and normal menus, with "2" stored
                   ' for the Bible.
                   Assert.Equal(gcintTamil, gBible)
                   Assert.True(gApp.miBibles_Tamil.Checked)
                   Assert.Equal(0, CInt(gChapterLook))
                   Assert.Equal(MenuStyle.MenuStyles.msNormal, gMenuStyle)
                   Assert.Equal("2", GetSetting("The Holy Bible", "General", "Bible"))
                   ' The long book style set in the first part is put back to short for the tests
                   ' that follow.
                   gBookStyle = BookStyle.bsShort
               End Sub)
    End Sub

    <Fact>
    Public Sub EveryMenuStylePaintsTheMenuItemsItsOwnWay()
        TestProgram.Start()
        Dim lstPictures As New Collections.Generic.List(Of String)
        Ui.Run(Sub()
                   For intStyle As Integer = 0 To 9
                       gMenuStyle = CType(intStyle, MenuStyle.MenuStyles)
                       ' Each of the ten styles, 0 to 9, paints on a fresh 200 by 24 bitmap,
                       ' measured first and then drawn selected across the whole area.
                       Using bmp As New Bitmap(200, 24), g As Graphics = Graphics.FromImage(bmp)
                           For Each mi As MenuItem In New MenuItem() {gApp.mnuFile_Print, gApp.mnuFile_Sep00, gApp.miQuickSearch}
                               Dim mea As New MeasureItemEventArgs(g, mi.Index)
                               Ui.Raise(mi, "OnMeasureItem", mea)
                               Assert.True(mea.ItemHeight > 0)
                               Ui.Raise(mi, "OnDrawItem", New DrawItemEventArgs(g, SystemFonts.MenuFont, New Rectangle(0, 0, 200, 24), mi.Index, DrawItemState.Selected))
                           Next
                           Dim sb As New Text.StringBuilder
                           ' Every 7th column and every 3rd row is sampled, 29 by 8 = 232 pixels,
                           ' as a fingerprint of what the style drew.
                           For x As Integer = 0 To 199 Step 7
                               For y As Integer = 0 To 23 Step 3
                                   sb.Append(bmp.GetPixel(x, y).ToArgb())
                               Next
                           Next
                           lstPictures.Add(sb.ToString())
                       End Using
                   Next
                   ' The normal style is restored so later tests draw the menus as usual.
                   gMenuStyle = MenuStyle.MenuStyles.msNormal
               End Sub)
        ' At least 8 of the 10 fingerprints must differ, which leaves room for a couple of styles
        ' that paint alike.
        Assert.True(lstPictures.Distinct().Count() >= 8)
    End Sub
End Class
