' Draws and sizes the form's owner-drawn menus, builds the book-and-chapter tree from the Books
' table, fills the zoom list and loads one chapter's verses. SetData sets the book names and the
' checked Bible menu item from gBible, then calls FillChapter and FillZoom in that order.
' ShowChapter parses a "book:chapter" string in the same format FillChapter stores in chapter node
' tags. It records mbytBook and mintChapter, builds SQL for the current Bible mode, passes it to
' GetChapter and reapplies the zoom. DrawMenus and MeasureMenus send every item through the shared
' mclsMenuStyle object and also widen and overdraw the two quick-search items, using mbytBook and
' the status bar's first panel.
Namespace Bible
Partial Public Class frmBible
    Inherits System.Windows.Forms.Form

#Region "Menu ..."
    ''' <summary>
    ''' Each DrawItem event copies the global menu settings into mclsMenuStyle before drawing, so a
    ''' change to Main.gMenuStyle or the user colours shows on the next repaint. The icon is chosen
    ''' by the item's exact caption, ampersand included. Renaming a caption therefore makes that
    ''' item fall through to Case Else and draw without an icon.
    ''' </summary>
    Private Sub DrawMenus(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles mnuFile.DrawItem, mnuFile_Export.DrawItem, mnuFile_Sep00.DrawItem, mnuFile_PageSetup.DrawItem, mnuFile_PrintPreview.DrawItem, mnuFile_Print.DrawItem, mnuFile_Sep01.DrawItem, mnuFile_Exit.DrawItem, mnuEdit.DrawItem, mnuEdit_Cut.DrawItem, mnuEdit_Copy.DrawItem, mnuEdit_Paste.DrawItem, mnuEdit_SelectAll.DrawItem, mnuEdit_Find.DrawItem, mnuEdit_FindNext.DrawItem, mnuEdit_Sep00.DrawItem, mnuEdit_Sep01.DrawItem, mnuBible.DrawItem, mnuBible_Search.DrawItem, mnuBible_Bookmarks.DrawItem, mnuView.DrawItem, mnuView_BooksAndChapters.DrawItem, mnuView_Sep00.DrawItem, mnuView_CollapseAll.DrawItem, mnuView_ExpandAll.DrawItem, mnuView_Sep01.DrawItem, mnuView_CollapseSelected.DrawItem, mnuView_ExpandSelected.DrawItem, mnuTools.DrawItem, mnuTools_Options.DrawItem, mnuHelp.DrawItem, mnuHelp_HelpTopics.DrawItem, mnuHelp_Sep00.DrawItem, mnuHelp_About.DrawItem, mnuBible_Sep03.DrawItem, mnuBible_Sep00.DrawItem, mnuBible_PreviousBook.DrawItem, mnuBible_NextBook.DrawItem, mnuBible_Sep01.DrawItem, mnuBible_PreviousChapter.DrawItem, mnuBible_NextChapter.DrawItem, mnuBible_Sep02.DrawItem, mnuBible_SearchResult.DrawItem, mnuBible_SearchResult_Show.DrawItem, mnuBible_SearchResult_Clear.DrawItem, mnuBible_SearchResult_Sep00.DrawItem, mnuBible_SearchResult_Previous.DrawItem, mnuBible_SearchResult_Next.DrawItem, mnuBible_Bookmarks_Sep00.DrawItem, mnuBible_Bookmarks_Clear.DrawItem, miBibles_Tamil.DrawItem, miBibles_English.DrawItem, miBibles_Sep.DrawItem, miBibles_Compare.DrawItem, mnuBible_Bookmark1.DrawItem, mnuBible_Bookmark2.DrawItem, mnuBible_Bookmark3.DrawItem, mnuBible_Bookmark4.DrawItem, mnuBible_Bookmark5.DrawItem, mnuBible_Bookmark6.DrawItem, mnuBible_Bookmark7.DrawItem, mnuBible_Bookmark8.DrawItem, mnuBible_Bookmark9.DrawItem, mnuBible_Bookmark10.DrawItem, mnuBible_Bookmark11.DrawItem, mnuBible_Bookmark12.DrawItem, mnuBible_VerseList.DrawItem, mnuHelp_Keyboard.DrawItem, mnuHelp_Download.DrawItem, mnuHelp_Sep01.DrawItem, mnuHelp_Home.DrawItem, mnuHelp_Online.DrawItem, miQuickSearch.DrawItem, miQuickSearch_WholeBible.DrawItem, miQuickSearch_OldTestament.DrawItem, miQuickSearch_NewTestament.DrawItem, miQuickSearch_Book.DrawItem, miSearch.DrawItem, miChapterSep00.DrawItem, miCopySelectedText.DrawItem, miCopySelectedRtf.DrawItem, miChapterSep01.DrawItem, miCopyAllText.DrawItem, miCopyAllRtf.DrawItem
        ' A negative stored style is reset to normal. On that call the style object is not
        ' updated, and the item is drawn with whatever settings mclsMenuStyle already holds.
        If Main.gMenuStyle < 0 Then
            Main.gMenuStyle = MenuStyle.MenuStyles.msNormal
        Else
            mclsMenuStyle.Style = Main.gMenuStyle
            ' The individual colours and icon flags are copied only for the user style. For any
            ' other style these properties keep the values they already had.
            If Main.gMenuStyle = MenuStyle.MenuStyles.msUser Then
                mclsMenuStyle.BackColor = Main.gMenuBackColor
                mclsMenuStyle.ForeColor = Main.gMenuForeColor
                mclsMenuStyle.SeparatorColor = Main.gMenuSeparatorColor
                mclsMenuStyle.SideBarColorA = Main.gMenuSideBarColorA
                mclsMenuStyle.SideBarColorB = Main.gMenuSideBarColorB
                mclsMenuStyle.SelectColorA = Main.gMenuSelectColorA
                mclsMenuStyle.SelectColorB = Main.gMenuSelectColorB
                mclsMenuStyle.SelectColor = Main.gMenuSelectColor
                mclsMenuStyle.DrawHazyIcons = Main.gMenuHazyIcons
                mclsMenuStyle.DrawIconShadow = Main.gMenuIconShadow
            End If
        End If

        Dim mnu As MenuItem = CType(sender, MenuItem)
        ' Some captions share an image: the three web-page items use image 18, both "Copy
        ' Selected" items use 20, both "Copy all" items use 21, and "&Search ..." and "Search ..."
        ' both use 8.
        Select Case mnu.Text
            Case "&Export ..."
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(0))
            Case "Page Set&up ..."
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(1))
            Case "Print Pre&view ..."
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(2))
            Case "&Print ..."
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(3))
            Case "Cu&t"
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(4))
            Case "&Copy"
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(5))
            Case "&Paste"
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(6))
            Case "&Find ..."
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(7))
            Case "&Search ..."
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(8))
            Case "&Previous Book"
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(9))
            Case "&Next Book"
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(10))
            Case "Previous Chapter"
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(11))
            Case "Next Chapter"
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(12))
            Case "&Show Search Result"
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(13))
            Case "&Previous Verse in Result"
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(14))
            Case "&Next Verse in Result"
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(15))
            Case "&Help Topics ..."
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(16))
            Case "&Tamil Keyboard Layout ..."
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(17))
            Case "&Home Page ..."
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(18))
            Case "&Download Page ..."
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(18))
            Case "&Online Bible ..."
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(18))
            Case "Search ..."
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(8))
            Case "Copy Selected as Text"
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(20))
            Case "Copy Selected as Rtf"
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(20))
            Case "Copy all as Text"
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(21))
            Case "Copy all as Rtf"
                mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(21))
            Case Else
                ' miQuickSearch is matched by reference, and this is the only route to image 19.
                ' Every other unmatched item, separators included, is drawn with no icon.
                If mnu Is miQuickSearch Then
                    mclsMenuStyle.DrawMenuItem(mnu, e, imglstMenu.Images(19))
                Else
                    mclsMenuStyle.DrawMenuItem(mnu, e, Nothing)
                End If
        End Select

        ' After the normal drawing, the two quick-search items get extra text painted into the
        ' width that MeasureMenus added.
        If mnu Is miQuickSearch Or mnu Is miQuickSearch_Book Then
            Dim strOneLine As New StringFormat
            Dim intY As Integer
            Dim fontTamil As Font
            Dim brushFore As New SolidBrush(gMenuForeColor)

            ' When the chapter box's selection uses the "Tamil Bible" font, text is drawn in that
            ' font at 11 points. miQuickSearch shows the status bar's first panel text, starting
            ' 23+90 pixels from the item's left edge. miQuickSearch_Book shows the current book's
            ' long name at 23 pixels.
            If rtfChapter.SelectionFont IsNot Nothing AndAlso rtfChapter.SelectionFont.Name = "Tamil Bible" Then
                fontTamil = New Font(rtfChapter.SelectionFont.Name, 11, FontStyle.Regular)
                If mnu Is miQuickSearch Then
                    ' Centres the text vertically, for example a top of 40, a height of 22 and a
                    ' text height of 16 give 40 + (22 - 16) / 2 = 43. The 1000-pixel layout width
                    ' only bounds the measurement.
                    intY = e.Bounds.Top + CInt((e.Bounds.Height - e.Graphics.MeasureString(sbrMain.Panels(0).Text, fontTamil, 1000, strOneLine).Height) / 2)
                    e.Graphics.DrawString(sbrMain.Panels(0).Text, fontTamil, brushFore, e.Bounds.X + 23 + 90, intY, strOneLine)
                ElseIf mnu Is miQuickSearch_Book Then
                    ' mbytBook is 1-based while gstrBooksNameLong is 0-based, so book 1 reads
                    ' element 0.
                    intY = e.Bounds.Top + CInt((e.Bounds.Height - e.Graphics.MeasureString(gstrBooksNameLong(mbytBook - 1), fontTamil, 1000, strOneLine).Height) / 2)
                    e.Graphics.DrawString(gstrBooksNameLong(mbytBook - 1), fontTamil, brushFore, e.Bounds.X + 23, intY, strOneLine)
                End If
                fontTamil.Dispose()
            Else
                ' Otherwise text is drawn only in compare mode, and only for miQuickSearch_Book,
                ' using a 12-point font. miQuickSearch gets no extra text in this branch.
                If Main.gBible = gcintCompare Then
                    fontTamil = New Font("Tamil Bible", 12, FontStyle.Regular)
                    If mnu Is miQuickSearch_Book Then
                        intY = e.Bounds.Top + CInt((e.Bounds.Height - e.Graphics.MeasureString(gstrBooksNameLong(mbytBook - 1), fontTamil, 1000, strOneLine).Height) / 2)
                        e.Graphics.DrawString(gstrBooksNameLong(mbytBook - 1), fontTamil, brushFore, e.Bounds.X + 23, intY, strOneLine)
                    End If
                    fontTamil.Dispose()
                End If
            End If
            ' The font and brush are created on every paint, so each is disposed in the same call
            ' to avoid leaking GDI handles across redraws.
            brushFore.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The style object sizes each item first. Both quick-search items then get 160 extra pixels,
    ''' which is the space DrawMenus' offsets of 23 and 113 pixels draw into.
    ''' </summary>
    Private Sub MeasureMenus(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles mnuFile.MeasureItem, mnuFile_Export.MeasureItem, mnuFile_Sep00.MeasureItem, mnuFile_PageSetup.MeasureItem, mnuFile_PrintPreview.MeasureItem, mnuFile_Print.MeasureItem, mnuFile_Sep01.MeasureItem, mnuFile_Exit.MeasureItem, mnuEdit.MeasureItem, mnuEdit_Cut.MeasureItem, mnuEdit_Copy.MeasureItem, mnuEdit_Paste.MeasureItem, mnuEdit_SelectAll.MeasureItem, mnuEdit_Find.MeasureItem, mnuEdit_FindNext.MeasureItem, mnuEdit_Sep00.MeasureItem, mnuEdit_Sep01.MeasureItem, mnuBible.MeasureItem, mnuBible_Search.MeasureItem, mnuBible_Bookmarks.MeasureItem, mnuView.MeasureItem, mnuView_BooksAndChapters.MeasureItem, mnuView_Sep00.MeasureItem, mnuView_CollapseAll.MeasureItem, mnuView_ExpandAll.MeasureItem, mnuView_Sep01.MeasureItem, mnuView_CollapseSelected.MeasureItem, mnuView_ExpandSelected.MeasureItem, mnuTools.MeasureItem, mnuTools_Options.MeasureItem, mnuHelp.MeasureItem, mnuHelp_HelpTopics.MeasureItem, mnuHelp_Sep00.MeasureItem, mnuHelp_About.MeasureItem, mnuBible_Sep03.MeasureItem, mnuBible_Sep00.MeasureItem, mnuBible_PreviousBook.MeasureItem, mnuBible_NextBook.MeasureItem, mnuBible_Sep01.MeasureItem, mnuBible_PreviousChapter.MeasureItem, mnuBible_NextChapter.MeasureItem, mnuBible_Sep02.MeasureItem, mnuBible_SearchResult.MeasureItem, mnuBible_SearchResult_Show.MeasureItem, mnuBible_SearchResult_Clear.MeasureItem, mnuBible_SearchResult_Sep00.MeasureItem, mnuBible_SearchResult_Previous.MeasureItem, mnuBible_SearchResult_Next.MeasureItem, mnuBible_Bookmarks_Sep00.MeasureItem, mnuBible_Bookmarks_Clear.MeasureItem, miBibles_Tamil.MeasureItem, miBibles_English.MeasureItem, miBibles_Sep.MeasureItem, miBibles_Compare.MeasureItem, mnuBible_Bookmark1.MeasureItem, mnuBible_Bookmark2.MeasureItem, mnuBible_Bookmark3.MeasureItem, mnuBible_Bookmark4.MeasureItem, mnuBible_Bookmark5.MeasureItem, mnuBible_Bookmark6.MeasureItem, mnuBible_Bookmark7.MeasureItem, mnuBible_Bookmark8.MeasureItem, mnuBible_Bookmark9.MeasureItem, mnuBible_Bookmark10.MeasureItem, mnuBible_Bookmark11.MeasureItem, mnuBible_Bookmark12.MeasureItem, mnuBible_VerseList.MeasureItem, mnuHelp_Keyboard.MeasureItem, mnuHelp_Download.MeasureItem, mnuHelp_Sep01.MeasureItem, mnuHelp_Home.MeasureItem, mnuHelp_Online.MeasureItem, miQuickSearch.MeasureItem, miQuickSearch_WholeBible.MeasureItem, miQuickSearch_OldTestament.MeasureItem, miQuickSearch_NewTestament.MeasureItem, miQuickSearch_Book.MeasureItem, miSearch.MeasureItem, miChapterSep00.MeasureItem, miCopySelectedText.MeasureItem, miCopySelectedRtf.MeasureItem, miChapterSep01.MeasureItem, miCopyAllText.MeasureItem, miCopyAllRtf.MeasureItem
        mclsMenuStyle.MeasureMenuItem(CType(sender, MenuItem), e)
        If sender Is miQuickSearch Then
            e.ItemWidth += 160
        ElseIf sender Is miQuickSearch_Book Then
            e.ItemWidth += 160
        End If
    End Sub
#End Region

    ''' <summary>
    ''' English mode loads book names with "E". Every other mode, compare included, uses "T". A wait
    ''' cursor is shown while the tree and zoom list are rebuilt.
    ''' </summary>
    Private Sub SetData()
        Me.Cursor = Cursors.WaitCursor
        If gBible = gcintEnglish Then
            SetBookNames("E")
        Else
            SetBookNames("T")
        End If

        ' All three marks are cleared before one is set, so only the item matching gBible ends up
        ' checked. If gBible matches no constant, none is checked.
        Me.miBibles_English.Checked = False
        Me.miBibles_Tamil.Checked = False
        Me.miBibles_Compare.Checked = False

        Select Case gBible
            Case gcintEnglish
                Me.miBibles_English.Checked = True
            Case gcintTamil
                Me.miBibles_Tamil.Checked = True
            Case gcintCompare
                Me.miBibles_Compare.Checked = True
        End Select
        ' FillChapter runs before FillZoom, so the tree already has a selected node when the zoom
        ' list is reset to 100%.
        Call FillChapter()
        Call FillZoom()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Compare mode always uses a white background, whatever the saved colours are. The tree's
    ''' colours are applied here only when gBookColor is 1. When it is 0, FillChapter colours each
    ''' node itself.
    ''' </summary>
    Private Sub SetEnviron()
        Select Case Main.gBible
            Case gcintEnglish
                Me.rtfChapter.BackColor = gEnglishBackColor
            Case gcintTamil
                Me.rtfChapter.BackColor = gTamilBackColor
            Case gcintCompare
                Me.rtfChapter.BackColor = Color.White
        End Select

        If Main.gBookColor = 1 Then
            Me.tvwChapter.ForeColor = gBookForeColor
            Me.tvwChapter.BackColor = gBookBackColor
        End If
    End Sub

#Region "Tree ..."
    ''' <summary>
    ''' Builds two root nodes tagged "OT" and "NT". Under them it adds one node per Books row, in ID
    ''' order, and each book node gets one child per chapter. A Type of exactly "Old" goes under the
    ''' first root, and any other value goes under the second.
    ''' </summary>
    Private Sub FillChapter()
        Dim cn As OleDb.OleDbConnection
        Dim cm As OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim nodOT As TreeNode
        Dim nodNT As TreeNode
        Dim nodBook As TreeNode
        Dim nodChapter As TreeNode
        Dim bytChapters As Byte
        Dim bytChapter As Byte
        Dim clrBook As Color
        Dim intOTColor As Integer = 59
        Dim intNTColor As Integer = 14


        cn = Main.StartConnection("B")

        cm = New OleDb.OleDbCommand
        cm.CommandType = CommandType.Text
        cm.CommandText = "SELECT * FROM Books ORDER BY ID"
        cm.Connection = cn
        dr = cm.ExecuteReader
        ' Only the command is disposed here. The reader stays open until it is closed near the
        ' end, before the connection is closed.
        cm.Dispose()

        ' Paired with EndUpdate below, this suppresses repainting while possibly thousands of
        ' nodes are added.
        tvwChapter.BeginUpdate()

        Randomize()

        nodOT = tvwChapter.Nodes.Add("gioa Vw;ghL")
        nodOT.NodeFont = New Font("Tamil Bible", 13.25!, FontStyle.Bold)
        ' Root captions are meant to be rendered in the "Tamil Bible" font. Their Tags, not their
        ' captions, identify the two roots.
        If Main.gBookColor = 0 Then nodOT.ForeColor = Color.FromArgb(0, 0, 64)
        nodOT.Tag = "OT"

        nodNT = tvwChapter.Nodes.Add("Gjpa Vw;ghL")
        nodNT.NodeFont = New Font("Tamil Bible", 13.25!, FontStyle.Bold)

        If Main.gBookColor = 0 Then nodNT.ForeColor = Color.FromArgb(0, 64, 0)
        nodNT.Tag = "NT"

        Do While dr.Read
            If dr("Type").ToString = "Old" Then
                nodBook = New TreeNode(dr("TName").ToString)
                nodBook.NodeFont = New Font("Tamil Bible", 12.75!, FontStyle.Regular)

                ' With gBookColor 0, each Old book's blue value is 4 higher than the previous one:
                ' 63, 67, 71 and so on. FromArgb accepts at most 255, so 49 Old books fit before
                ' it throws.
                If Main.gBookColor = 0 Then
                    intOTColor += 4
                    clrBook = Color.FromArgb(0, 0, intOTColor)
                    nodBook.ForeColor = clrBook
                End If

                ' The book node's Tag joins the EName and ESName columns with a hyphen.
                nodBook.Tag = dr("EName").ToString & "-" & dr("ESName").ToString
                nodOT.Nodes.Add(nodBook)
            Else
                nodBook = New TreeNode(dr("TName").ToString)
                nodBook.NodeFont = New Font("Tamil Bible", 12.75!, FontStyle.Regular)

                ' New books get a green gradient in the same way: 18, 22, 26 and so on, which
                ' allows 60 books before 255 is passed.
                If Main.gBookColor = 0 Then
                    intNTColor += 4
                    clrBook = Color.FromArgb(0, intNTColor, 0)
                    nodBook.ForeColor = clrBook
                End If

                nodBook.Tag = dr("EName").ToString & "-" & dr("ESName").ToString
                nodNT.Nodes.Add(nodBook)
            End If
            ' The chapter count is converted to Byte, so a value above 255 throws. A count of 0
            ' adds no chapter nodes.
            bytChapters = CByte(dr("Chapters"))
            For bytChapter = 1 To bytChapters
                nodChapter = New TreeNode("mjpfhuk; - " & bytChapter)
                ' A chapter node's Tag is "ID:chapter", for example book ID 19 and chapter 23 give
                ' "19:23". ShowChapter parses exactly this format.
                nodChapter.Tag = dr("ID").ToString & ":" & bytChapter
                nodChapter.NodeFont = New Font("Tamil Bible", 12, FontStyle.Regular)
                ' Chapter nodes take the colour just computed for their own book.
                If Main.gBookColor = 0 Then nodChapter.ForeColor = clrBook
                nodBook.Nodes.Add(nodChapter)
            Next
        Loop

        ' The initial selection opens the 20th Old book (index 19) and selects the chapter equal
        ' to today's day of the month, for example chapter 5 on the 5th. This needs at least 20
        ' Old books and at least 31 chapters in that book.
        nodOT.Expand()
        nodOT.Nodes(19).Expand()
        tvwChapter.SelectedNode = nodOT.Nodes(19).Nodes(Now.Day - 1)

        ' EndUpdate must be called after the selection is set so the tree repaints once, scrolled
        ' to the selected node.
        tvwChapter.EndUpdate()

        dr.Close()
        dr = Nothing

        Main.CloseConnection(cn)
    End Sub
#End Region

#Region "Zoom ..."
    ''' <summary>
    ''' The six entries occupy indices 0 to 5, and SetZoom compares those indices with the gcint
    ''' zoom constants. Clearing the list first means repeated calls from SetData do not duplicate
    ''' the entries.
    ''' </summary>
    Private Sub FillZoom()
        With cbZoom.Items
            .Clear()
            .Add("50%")
            .Add("75%")
            .Add("100%")
            .Add("125%")
            .Add("150%")
            .Add("175%")
        End With
        cbZoom.SelectedIndex = gcintHundredPercent
    End Sub

    ''' <summary>
    ''' Maps the selected index to a RichTextBox ZoomFactor. An index that matches no constant, such
    ''' as -1 when nothing is selected, leaves the current zoom unchanged.
    ''' </summary>
    Private Sub SetZoom()
        Select Case cbZoom.SelectedIndex
            Case gcintFiftyPercent
                rtfChapter.ZoomFactor = 0.5
            Case gcintSeventyFivePercent
                rtfChapter.ZoomFactor = 0.75
            Case gcintHundredPercent
                rtfChapter.ZoomFactor = 1
            Case gcintOneTwentyFivePercent
                rtfChapter.ZoomFactor = 1.25
            Case gcintOneFiftyPercent
                rtfChapter.ZoomFactor = 1.5
            Case gcintTwoHundredPercent
                rtfChapter.ZoomFactor = 1.75
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Parses a tag such as "43:3": InStr returns 3, so Mid(strFlag, 1, 2) gives book "43" and
    ''' Mid(strFlag, 4) gives chapter "3". The book and chapter must each fit in a Byte. With no
    ''' colon, the position is 0 and the first Mid is given a length of -1, which throws.
    ''' </summary>
    Private Sub ShowChapter(ByVal strFlag As String)
        Dim strSQL As String
        Dim bytPosition As Byte
        Dim bytBook As Byte
        Dim bytChapter As Byte

        bytPosition = CByte(InStr(strFlag, ":"))
        bytBook = CType(Mid(strFlag, 1, bytPosition - 1), Byte)
        bytChapter = CType(Mid(strFlag, bytPosition + 1), Byte)

        ' The parsed values are stored before the query runs. DrawMenus reads mbytBook to label
        ' the quick-search book item.
        mbytBook = bytBook
        mintChapter = bytChapter

        ' Only Byte values are concatenated into the SQL. In compare mode the two translations are
        ' joined on their shared ID, and their Scripture columns are renamed EScripture and
        ' TScripture so both survive in one row.
        Select Case Main.gBible
            Case gcintEnglish
                strSQL = "SELECT * FROM Bible_English WHERE BookID = " & bytBook & " AND Chapter = " & bytChapter & " ORDER BY Verse"
            Case gcintTamil
                strSQL = "SELECT * FROM Bible_Tamil WHERE BookID = " & bytBook & " AND Chapter = " & bytChapter & " ORDER BY Verse"
            Case gcintCompare
                strSQL = "SELECT Bible_English.ID, Bible_English.BookID, Bible_English.Chapter, Bible_English.Verse, Bible_English.Scripture AS EScripture, Bible_Tamil.Scripture AS TScripture FROM Bible_English INNER JOIN Bible_Tamil ON Bible_English.ID = Bible_Tamil.ID WHERE Bible_English.BookID = " & bytBook & " AND Bible_English.Chapter = " & bytChapter & " ORDER BY Bible_English.Verse"
        End Select

        GetChapter(strFlag, strSQL)

        ' Reapplies the zoom chosen in the combo box to the freshly loaded chapter text.
        Call SetZoom()
    End Sub
End Class
End Namespace
