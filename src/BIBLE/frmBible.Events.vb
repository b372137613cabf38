' Handles the events of the main scripture-reader window and passes each to the form's helper
' routines. Load shows a splash dialog, then builds parameters, environment, data and bookmarks in
' that order before starting the timer. The Bible, Edit, View, Bookmarks and toolbar handlers
' share form state, mainly gBible, mintPos and the status-bar panels, so a change in one view mode
' is seen by the others. Printing is split over BeginPrint, PrintPage and EndPrint, which pass the
' running character offset in m_nFirstCharOnPage. A single timer either animates the progress bar
' or shows the running time and clock, depending on mblnStatus.
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.IO
Imports RTBExVB

Namespace Bible
Partial Public Class frmBible
    Inherits System.Windows.Forms.Form

#Region " Variables "
    ' Positions in the zoom list that FillZoom builds.
    Private Const gcintFiftyPercent As Integer = 0
    Private Const gcintSeventyFivePercent As Integer = 1
    Private Const gcintHundredPercent As Integer = 2
    Private Const gcintOneTwentyFivePercent As Integer = 3
    Private Const gcintOneFiftyPercent As Integer = 4
    Private Const gcintTwoHundredPercent As Integer = 5
#End Region

#Region " Form Methods "
    ''' <summary>
    ''' Load the main form, set environment and load data
    ''' </summary>
    Private Sub frmBible_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The main form is shown first so it stays visible behind the modal splash, and ShowDialog
        ' blocks until the splash closes.
        Show()
        Dim fSplash As New frmSplash
        fSplash.ShowDialog()

        ' False makes tmrBible_Tick show the clock and running time instead of animating the
        ' progress bar.
        mblnStatus = False
        ' These four setup calls run in sequence, each only after the splash has closed.
        Call GetParameters()
        Call SetEnviron()
        Call SetData()
        Call SetBookMarks()

        ' The start time is taken after loading, so the running time counts from when the window
        ' is ready, and the timer is enabled only after it is set.
        tsStart = Now.TimeOfDay
        tmrBible.Enabled = True
        WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Shared by the form and the chapter tree, so LogoMove reacts to the pointer over either.
    ''' </summary>
    Private Sub frmBible_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, tvwChapter.MouseMove
        Call LogoMove(e)
    End Sub

    Private Sub frmBible_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the tree, text box and other controls laid out to the new client size.
        ResizeView()
    End Sub

    Private Sub frmBible_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim outRes As DialogResult

        outRes = MessageBox.Show("Do you really want to close the application ?" & vbCrLf & _
                "Application Running Time: " & sbpTime.Text, Me.Text, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        ' Cancelling leaves the form open with the timer still running; only a confirmed close
        ' reaches the line that stops it.
        If outRes = DialogResult.Cancel Then e.Cancel = True : Exit Sub

        '' Stop the timer
        tmrBible.Enabled = False
    End Sub

#End Region

#Region " Bible Menu "
    Private Sub miBibles_Tamil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miBibles_Tamil.Click
        ' The selected language is stored in gBible before SetEnviron so the environment is built
        ' for it; the three check marks are kept mutually exclusive.
        gBible = gcintTamil
        miBibles_Tamil.Checked = True
        miBibles_English.Checked = False
        miBibles_Compare.Checked = False
        SetEnviron()

        Call SetBookNames("T")
        ' Only chapter nodes carry a ":" in their Tag, so the text is reloaded only when a chapter
        ' is selected. mintPos is reset so Find Next starts from the top of the reloaded text.
        If InStr(tvwChapter.SelectedNode.Tag, ":") > 0 Then Call ShowChapter(tvwChapter.SelectedNode.Tag) : Call ShowTitle() : mintPos = 0

    End Sub

    Private Sub miBibles_English_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miBibles_English.Click
        gBible = gcintEnglish
        miBibles_Tamil.Checked = False
        miBibles_English.Checked = True
        miBibles_Compare.Checked = False
        SetEnviron()

        ' Book names are reloaded with "E" here, while Tamil and Compare both use "T".
        Call SetBookNames("E")
        If InStr(tvwChapter.SelectedNode.Tag, ":") > 0 Then Call ShowTitle() : Call ShowChapter(tvwChapter.SelectedNode.Tag) : mintPos = 0
    End Sub

    Private Sub miBibles_Compare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miBibles_Compare.Click
        ' Compare mode keeps the Tamil book names in the tree.
        gBible = gcintCompare
        miBibles_Tamil.Checked = False
        miBibles_English.Checked = False
        miBibles_Compare.Checked = True
        SetEnviron()

        Call SetBookNames("T")
        If InStr(tvwChapter.SelectedNode.Tag, ":") > 0 Then Call ShowTitle() : Call ShowChapter(tvwChapter.SelectedNode.Tag) : mintPos = 0
    End Sub

    Private Sub tvwChapter_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwChapter.AfterSelect
        Dim sBook As String

        ' Book nodes are ignored; only a Tag containing ":" marks a chapter to load.
        If InStr(e.Node.Tag, ":") > 0 Then
            sBook = e.Node.Parent.Tag
            sBook = Mid(sBook, 1, InStr(sBook, "-") - 1)
            Call ShowChapter(e.Node.Tag)
            ' A new chapter restarts Find Next from the first character.
            mintPos = 0
        End If
    End Sub
#End Region

#Region " Edit Menu "
    Private Sub rtfChapter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtfChapter.TextChanged
        ' Replacing the chapter text can reset the zoom, so the current zoom setting is applied
        ' again after each change.
        Call SetZoom()
    End Sub

    Private Sub rtfChapter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rtfChapter.MouseDown
        Dim ptCursor As Cursor

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' SelectText uses the mouse position to pick the word that the quick-search menu is
            ' built from; it is skipped on an empty box.
            If rtfChapter.Text.Length > 0 Then SelectText(e)
            ' Panel 0 holds the picked word; if HasNumber reports a number in it, no context menu
            ' is shown.
            If HasNumber(sbrMain.Panels(0).Text) Then Exit Sub

            ' Setting the Menu Tamil or English
            ptCursor = rtfChapter.Cursor
            ' The cursor is switched to an arrow while the menu is open and the original cursor is
            ' restored afterwards.
            rtfChapter.Cursor = Cursors.Arrow
            If gBible = gcintEnglish Then
                ' English
                miQuickSearch.Text = "&Quick Search on: " & sbrMain.Panels(0).Text
                ' mbytBook is one-based and the names array is zero-based, so book 1 reads element
                ' 0.
                miQuickSearch_Book.Text = gstrBooksNameLong(mbytBook - 1)
            Else
                '' Tamil
                If rtfChapter.SelectionFont Is Nothing Then
                    miQuickSearch.Text = "&Quick Search on: "
                    rtfChapter.Cursor = ptCursor
                    Exit Sub
                End If

                If Not (rtfChapter.SelectionFont.Name = "Tamil Bible") Then
                    miQuickSearch.Text = "&Quick Search on: " & sbrMain.Panels(0).Text
                Else
                    ' For text in that font the word is replaced by spaces of the same length, so
                    ' the label does not render it.
                    miQuickSearch.Text = "&Quick Search: " & Space(sbrMain.Panels(0).Text.Length)
                End If
                ' The book-scope label is left empty outside English mode.
                miQuickSearch_Book.Text = ""
            End If

            ' Show the Quick Search Context Menu
            cmnuChapter.Show(rtfChapter, New Point(e.X, e.Y))
            rtfChapter.Cursor = ptCursor
        End If
    End Sub

    Private Sub rtfChapter_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rtfChapter.MouseMove
        Call LogoMove(e)
    End Sub

    Private Sub rtfChapter_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtfChapter.SelectionChanged
        ' MovePtr is also called on scrolling, so it runs whenever the visible position or
        ' selection changes.
        MovePtr()
        If rtfChapter.SelectionLength > 0 Then
            ' Copy is enabled only while something is selected.
            mnuEdit_Copy.Enabled = True
        Else
            mnuEdit_Copy.Enabled = False
        End If
    End Sub

    Private Sub mnuEdit_SelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_SelectAll.Click
        rtfChapter.SelectAll()
    End Sub

    Private Sub mnuEdit_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Find.Click
        ' gblnFind stops a second Find window from opening; the window is modeless and owned by
        ' this form.
        If Not (gblnFind) Then
            Dim fFind As New frmFind
            fFind.Owner = Me
            fFind.Show()
        End If
    End Sub

    Private Sub mnuEdit_FindNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_FindNext.Click
        Dim intPos As Integer

        ' Searches for mstrFind from mintPos. A match at 120 for a five-letter string sets mintPos
        ' to 125, so the next press finds the following match.
        intPos = rtfChapter.Find(mstrFind, mintPos, RichTextBoxFinds.None)
        If intPos > -1 Then
            mintPos = intPos + mstrFind.Length
        Else
            MsgBox("Can not find the search string !!!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "::: Find :::...")
            ' When nothing is found the message is shown and the search wraps to the start for the
            ' next press.
            mintPos = 0
        End If
    End Sub

    Private Sub rtfChapter_VScroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtfChapter.VScroll
        MovePtr()
    End Sub
#End Region

#Region " Bible Menu "
    Private Sub mnuBible_PreviousBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBible_PreviousBook.Click
        PreviousBook()
    End Sub

    Private Sub mnuBible_NextBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBible_NextBook.Click
        NextBook()
    End Sub

    Private Sub mnuBible_PreviousChapter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBible_PreviousChapter.Click
        PreviousChapter()
    End Sub

    Private Sub mnuBible_NextChapter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBible_NextChapter.Click
        NextChapter()
    End Sub

    Private Sub mnuBible_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBible_Search.Click
        Call Search()
    End Sub

    Private Sub mnuBible_VerseList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBible_VerseList.Click
        VerseList()
    End Sub
#End Region

#Region " View Menu "
    Private Sub mnuView_BooksAndChapters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_BooksAndChapters.Click
        ' The menu check mark is toggled first, and the tree's visibility follows it.
        mnuView_BooksAndChapters.Checked = Not (mnuView_BooksAndChapters.Checked)
        If mnuView_BooksAndChapters.Checked Then
            tvwChapter.Visible = True
        Else
            tvwChapter.Visible = False

        End If
        ' Layout is recalculated so the text area takes or gives up the tree's space.
        ResizeView()
    End Sub
#End Region

#Region " File Menu "
    Private Sub mnuFile_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Export.Click
        With sfdRTF
            ' The default file name comes from the tooltip on status panel 1.
            .FileName = sbrMain.Panels(1).ToolTipText
            .Filter = "Rich Text Format Document(*.rtf)|*.rtf|Text Document(*.txt)|*.txt"
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            If Not (.FileName = "") Then
                ' Mid from Length-2 gives the last three characters; "John 3.rtf" (10 chars)
                ' yields "rtf" and is saved as rich text. The test is case-sensitive, so ".RTF" or
                ' ".txt" saves plain text.
                If Mid(.FileName, .FileName.Length - 2) = "rtf" Then
                    rtfChapter.SaveFile(.FileName, RichTextBoxStreamType.RichText)
                Else
                    rtfChapter.SaveFile(.FileName, RichTextBoxStreamType.PlainText)
                End If
            End If
        End With
    End Sub

    Private Sub mnuFile_PageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_PageSetup.Click
        With psDlg
            ' The dialog edits the document's current settings, which are copied back only on OK.
            .PageSettings = pDoc.DefaultPageSettings
        End With
        If psDlg.ShowDialog = DialogResult.OK Then pDoc.DefaultPageSettings = psDlg.PageSettings
    End Sub

    Private Sub mnuFile_PrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_PrintPreview.Click
        Try
            Refresh()
            With ppDlg
                ' Zoom 1 shows the page at full size, and InvalidatePreview makes it render the
                ' pages again instead of reusing an earlier preview.
                .PrintPreviewControl.Zoom = 1
                .PrintPreviewControl.InvalidatePreview()
                .FormBorderStyle = FormBorderStyle.Fixed3D
                .WindowState = FormWindowState.Maximized
                .ShowDialog()
            End With
            Refresh()
        Catch sEx As System.Exception
            ' Any error while previewing is shown in full in a message box instead of ending the
            ' program.
            MessageBox.Show(sEx.ToString, Text, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub mnuFile_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Print.Click
        ' Printing starts only after the print dialog is confirmed.
        If pDlg.ShowDialog = DialogResult.OK Then pDoc.Print()
    End Sub

    Private Sub pDoc_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles pDoc.BeginPrint
        ' Each print or preview job starts from the first character of the chapter.
        m_nFirstCharOnPage = 0
    End Sub

    Private Sub pDoc_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles pDoc.EndPrint
        ' Ends the page formatting begun by the FormatRange calls in PrintPage.
        rtfChapter.FormatRangeDone()
    End Sub

    ''' <summary>
    ''' Zero-based page counter across PrintPage calls: printed as mintPage + 1, raised while more
    ''' pages remain and set back to 0 after the last page.
    ''' </summary>
    Private mintPage As Integer
    Private Sub pDoc_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pDoc.PrintPage
        Dim fntBookChapterBig As Font
        Dim fntBookChapter As Font
        Dim sbkChapter As String
        Dim myStringFormat As StringFormat = New StringFormat

        fntBookChapter = New Font("Arial", 10, FontStyle.Regular)

        ' The header title and font follow the current language mode.
        Select Case gBible
            Case gcintEnglish
                sbkChapter = sbrMain.Panels(1).ToolTipText
                fntBookChapterBig = New Font("Times New Roman", 14, FontStyle.Regular)
            Case gcintTamil
                sbkChapter = lblChapter.Text
                fntBookChapterBig = New Font(gTamilFont, 16, FontStyle.Regular)
            Case gcintCompare
                ' Check for Tamil Chapter
                sbkChapter = lblChapter.Text
                ' Compare mode starts with the Tamil title and switches to the English one when
                ' the last character of panel 1's tooltip is not a digit (ASCII 48 to 57). A
                ' tooltip ending in "3" keeps the Tamil title.
                fntBookChapterBig = New Font(gTamilFont, 16, FontStyle.Regular)
                ' Check for English Chapter
                If Asc(sbrMain.Panels(1).ToolTipText.Substring(sbrMain.Panels(1).ToolTipText.Length - 1)) < 48 Or
                   Asc(sbrMain.Panels(1).ToolTipText.Substring(sbrMain.Panels(1).ToolTipText.Length - 1)) > 57 Then
                    sbkChapter = sbrMain.Panels(1).ToolTipText
                    fntBookChapterBig = New Font("Times New Roman", 14, FontStyle.Regular)
                End If
        End Select

        ' The header sits above the top margin: logo at the left, title 5 pixels right of the
        ' logo, page number right-aligned at the right margin, and a gray rule between header and
        ' body.
        e.Graphics.DrawImage(gApp.pbLogo.Image, New Point(e.MarginBounds.Left, e.MarginBounds.Top - 53))
        e.Graphics.DrawString(sbkChapter, fntBookChapterBig, Brushes.Black, e.MarginBounds.Left + gApp.pbLogo.Image.Width + 5, e.MarginBounds.Top - 45)
        ' Far alignment makes the X coordinate the right edge of the drawn text; the same format
        ' right-aligns the footer timestamp.
        myStringFormat.Alignment = StringAlignment.Far
        e.Graphics.DrawString((mintPage + 1).ToString(), fntBookChapter, Brushes.Black, e.MarginBounds.Right, (e.MarginBounds.Top - 40), myStringFormat)
        e.Graphics.DrawLine(Pens.Gray, e.MarginBounds.Left, e.MarginBounds.Top - 20, e.MarginBounds.Right, e.MarginBounds.Top - 20)

        '' Print main body of the page
        m_nFirstCharOnPage = rtfChapter.FormatRange(False, e, m_nFirstCharOnPage, rtfChapter.TextLength)

        '' Print Footer
        e.Graphics.DrawString(Me.Text, fntBookChapter, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Bottom + 40)
        e.Graphics.DrawString(Format(Now, "ddd, dd MMM, yyyy hh:mm:ss tt"), fntBookChapter, Brushes.Black, e.MarginBounds.Right, e.MarginBounds.Bottom + 40, myStringFormat)
        myStringFormat.Dispose()
        e.Graphics.DrawString("https://www.scripture-reader.example", fntBookChapter, Brushes.Gray, e.MarginBounds.Left, e.MarginBounds.Bottom + 60)

        '' Check for more pages
        If m_nFirstCharOnPage < rtfChapter.TextLength Then
            e.HasMorePages = True
            mintPage += 1
        Else
            e.HasMorePages = False
            mintPage = 0 'Reset page counter
        End If

        ' Both fonts are created again on every page, so they are disposed at the end of each
        ' page.
        fntBookChapterBig.Dispose()
        fntBookChapter.Dispose()

    End Sub

    Private Sub mnuEdit_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Copy.Click
        ' Copy runs only when there is a selection.
        If Not (rtfChapter.SelectedText = "") Then
            rtfChapter.Copy()
        End If
    End Sub

    Private Sub mnuFile_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        ' Closing goes through frmBible_Closing, so the confirmation prompt still applies.
        Me.Close()
    End Sub
#End Region

#Region " Search Result Menu "
    Private Sub mnuBible_SearchResult_Show_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBible_SearchResult_Show.Click
        SearchResult()
    End Sub

    Private Sub mnuBible_SearchResult_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBible_SearchResult_Clear.Click
        ' Only the result list is cleared; the displayed verse stays as it is.
        cboResult.Items.Clear()
    End Sub

    Private Sub mnuBible_SearchResult_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBible_SearchResult_Previous.Click
        If cboResult.Items.Count > 0 Then
            ' Stays on the first item at the start of the list; changing SelectedIndex fires
            ' cboResult_SelectedIndexChanged, which shows that verse.
            If cboResult.SelectedIndex > 0 Then
                cboResult.SelectedIndex -= 1
            End If
        End If
    End Sub

    Private Sub mnuBible_SearchResult_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBible_SearchResult_Next.Click
        If cboResult.Items.Count > 0 Then
            ' Stays on the last item at the end; with no selection (index -1) the first press
            ' selects item 0.
            If cboResult.SelectedIndex < cboResult.Items.Count - 1 Then
                cboResult.SelectedIndex += 1
            End If
        End If
    End Sub
#End Region

#Region " Bookmarks Menu "
    ''' <summary>
    ''' One handler for all twelve bookmark items. An empty slot, captioned "( None )", stores the
    ''' current verse after confirmation; a filled slot's caption is a verse reference and is opened
    ''' with ShowVerse.
    ''' </summary>
    Private Sub mnuBible_Bookmark1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBible_Bookmark1.Click, _
                                         mnuBible_Bookmark2.Click, mnuBible_Bookmark3.Click, mnuBible_Bookmark4.Click, _
                                         mnuBible_Bookmark5.Click, mnuBible_Bookmark6.Click, mnuBible_Bookmark7.Click, _
                                         mnuBible_Bookmark8.Click, mnuBible_Bookmark9.Click, mnuBible_Bookmark10.Click, _
                                         mnuBible_Bookmark11.Click, mnuBible_Bookmark12.Click
        Dim Menu As System.Windows.Forms.MenuItem
        Dim bytMarkNo As Byte

        Menu = CType(sender, System.Windows.Forms.MenuItem)
        If Menu.Text = "( None )" Then
            If MsgBox("Bookmark: " & sbpVerse.Text & ", Are you sure?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ' The clicked item is matched to its slot, so Bookmark1 to Bookmark12 map to
                ' indexes 0 to 11.
                If Menu Is mnuBible_Bookmark1 Then
                    bytMarkNo = 0
                ElseIf Menu Is mnuBible_Bookmark2 Then
                    bytMarkNo = 1
                ElseIf Menu Is mnuBible_Bookmark3 Then
                    bytMarkNo = 2
                ElseIf Menu Is mnuBible_Bookmark4 Then
                    bytMarkNo = 3
                ElseIf Menu Is mnuBible_Bookmark5 Then
                    bytMarkNo = 4
                ElseIf Menu Is mnuBible_Bookmark6 Then
                    bytMarkNo = 5
                ElseIf Menu Is mnuBible_Bookmark7 Then
                    bytMarkNo = 6
                ElseIf Menu Is mnuBible_Bookmark8 Then
                    bytMarkNo = 7
                ElseIf Menu Is mnuBible_Bookmark9 Then
                    bytMarkNo = 8
                ElseIf Menu Is mnuBible_Bookmark10 Then
                    bytMarkNo = 9
                ElseIf Menu Is mnuBible_Bookmark11 Then
                    bytMarkNo = 10
                ElseIf Menu Is mnuBible_Bookmark12 Then
                    bytMarkNo = 11
                End If
                gstrBookMarks(bytMarkNo) = sbpVerse.Text
                ' The updated array is saved and SetBookMarks, the routine Load also calls, runs
                ' again so the menu shows the new entry.
                SaveBookMarks()
                SetBookMarks()
            End If
        Else
            ShowVerse(Menu.Text)
        End If

    End Sub

    Private Sub mnuBible_Bookmarks_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBible_Bookmarks_Clear.Click
        ' ClearBookMarks runs only after the user answers Yes.
        If MsgBox("Do you want to clear all the bookmarks ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then ClearBookMarks()
    End Sub
#End Region

#Region " View Menu "
    Private Sub mnuView_CollapseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_CollapseAll.Click
        With tvwChapter
            ' BeginUpdate and EndUpdate stop the tree from redrawing for each node while all nodes
            ' change.
            .BeginUpdate()
            .CollapseAll()
            .EndUpdate()
        End With
    End Sub

    Private Sub mnuView_ExpandAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_ExpandAll.Click
        With tvwChapter
            .BeginUpdate()
            .ExpandAll()
            .EndUpdate()
        End With
    End Sub

    Private Sub mnuView_CollapseSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_CollapseSelected.Click
        ' These handlers do nothing when no node is selected.
        If tvwChapter.SelectedNode IsNot Nothing Then
            With tvwChapter
                .BeginUpdate()
                .SelectedNode.Collapse()
                .EndUpdate()
            End With
        End If
    End Sub

    Private Sub mnuView_ExpandSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_ExpandSelected.Click
        If tvwChapter.SelectedNode IsNot Nothing Then
            With tvwChapter
                .BeginUpdate()
                .SelectedNode.Expand()
                .EndUpdate()
            End With
        End If
    End Sub
#End Region

#Region " Tools Menu "
    Private Sub mnuTools_Options_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTools_Options.Click
        Dim fOptions As New frmOptions

        fOptions.Owner = Me
        ' Options is modal and may change gBible; afterwards the Bible menu check marks are set to
        ' match it.
        fOptions.ShowDialog(Me)
        Select Case gBible
            Case gcintEnglish
                miBibles_English.Checked = True
                miBibles_Tamil.Checked = False
                miBibles_Compare.Checked = False
            Case gcintTamil
                miBibles_English.Checked = False
                miBibles_Tamil.Checked = True
                miBibles_Compare.Checked = False
            Case gcintCompare
                miBibles_English.Checked = False
                miBibles_Tamil.Checked = False
                miBibles_Compare.Checked = True
        End Select
    End Sub
#End Region

#Region " Help Menu "
    Private Sub mnuHelp_HelpTopics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_HelpTopics.Click
        ' Opens the help file named by the HelpProvider's HelpNamespace.
        Help.ShowHelp(Me, hpBible.HelpNamespace)
    End Sub

    Private Sub mnuHelp_Keyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_Keyboard.Click
        KeyboardLayout()
    End Sub

    Private Sub mnuHelp_Home_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_Home.Click
        ' Process.Start with a web address opens it in the system's default browser.
        Process.Start("https://www.scripture-reader.example")
    End Sub

    Private Sub mnuHelp_Download_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_Download.Click
        Process.Start("https://www.scripture-reader.example/download-page")
    End Sub

    Private Sub mnuHelp_Online_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_Online.Click
        Process.Start("https://www.verses-online.example")
    End Sub

    Private Sub mnuHelp_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_About.Click
        Dim fAbout As New frmAbout
        fAbout.Owner = Me
        fAbout.ShowDialog(Me)
    End Sub
#End Region

#Region " Popup Menu "
    Private Sub miQuickSearch_WholeBible_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miQuickSearch_WholeBible.Click
        If Not (gblnSearch) Then
            Dim fSearch As New frmSearch
            fSearch.Owner = Me
            ' Each quick-search item opens a search window for the word in panel 0 and passes a
            ' scope code: 1 for whole Bible, 2 for Old Testament, 3 for New Testament, 4 for the
            ' current book. gblnSearch stops a second search from starting.
            fSearch.Search(sbrMain.Panels(0).Text, 1)
        End If
    End Sub

    Private Sub miQuickSearch_OldTestament_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miQuickSearch_OldTestament.Click
        If Not (gblnSearch) Then
            Dim fSearch As New frmSearch
            fSearch.Owner = Me
            fSearch.Search(sbrMain.Panels(0).Text, 2)
        End If
    End Sub

    Private Sub miQuickSearch_NewTestament_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miQuickSearch_NewTestament.Click
        If Not (gblnSearch) Then
            Dim fSearch As New frmSearch
            fSearch.Owner = Me
            fSearch.Search(sbrMain.Panels(0).Text, 3)
        End If
    End Sub

    Private Sub miQuickSearch_Book_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miQuickSearch_Book.Click
        If Not (gblnSearch) Then
            Dim fSearch As New frmSearch
            fSearch.Owner = Me
            fSearch.Search(sbrMain.Panels(0).Text, 4)
        End If
    End Sub

    Private Sub miSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSearch.Click
        If Not (gblnSearch) Then
            Dim fSearch As New frmSearch
            fSearch.Owner = Me
            If rtfChapter.SelectedText.Length > 0 Then
                ' A selection pre-fills the search text; otherwise the window opens with its own
                ' default, modeless and owned by this form.
                fSearch.mstrSearch_Text = rtfChapter.SelectedText
            End If
            fSearch.Show()
        End If
    End Sub

    Private Sub miCopySelectedText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCopySelectedText.Click
        Dim dataObjectSelected As New DataObject

        ' The selection goes to the clipboard as plain text; the RTF variants below store
        ' formatted text instead.
        dataObjectSelected.SetData(DataFormats.Text, rtfChapter.SelectedText)
        Clipboard.SetDataObject(dataObjectSelected)
    End Sub

    Private Sub miCopySelectedRtf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCopySelectedRtf.Click
        Dim dataObjectSelected As New DataObject

        dataObjectSelected.SetData(DataFormats.Rtf, rtfChapter.SelectedRtf)
        Clipboard.SetDataObject(dataObjectSelected)
    End Sub

    Private Sub miCopyAllText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCopyAllText.Click
        Dim dataObjectAll As New DataObject

        dataObjectAll.SetData(DataFormats.Text, rtfChapter.Text)
        Clipboard.SetDataObject(dataObjectAll)
    End Sub

    Private Sub miCopyAllRtf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCopyAllRtf.Click
        Dim dataObjectAll As New DataObject

        dataObjectAll.SetData(DataFormats.Rtf, rtfChapter.Rtf)
        Clipboard.SetDataObject(dataObjectAll)
    End Sub
#End Region

#Region " Toolbar, ComboBox & Timer "
    Private Sub tbrMain_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrMain.ButtonClick
        ' Buttons are dispatched by position in the toolbar, so reordering buttons changes which
        ' action runs; indexes 0, 3, 6, 9 and 11 do nothing here.
        Select Case tbrMain.Buttons.IndexOf(e.Button)
            Case 1
                Call PreviousBook()

            Case 2
                Call NextBook()

            Case 4
                Call PreviousChapter()

            Case 5
                Call NextChapter()

            Case 7
                Call Search()

            Case 8
                SearchResult()

            Case 10
                VerseList()

            Case 12
                Call KeyboardLayout()

        End Select
    End Sub

    Private Sub tbrMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbrMain.MouseDown
        ' The logo shows a different image while a toolbar button is held and goes back to image 0
        ' on release.
        lblLogo.ImageIndex = 10
    End Sub

    Private Sub tbrMain_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbrMain.MouseUp
        lblLogo.ImageIndex = 0
    End Sub

    Private Sub cbZoom_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbZoom.SelectedIndexChanged
        ' Choosing a zoom entry applies it at once through the same SetZoom used after text
        ' changes.
        Call SetZoom()
    End Sub

    Private Sub cboResult_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboResult.SelectedIndexChanged
        ' Fired both by picking from the list and by the Previous/Next result items, so each
        ' change displays the chosen verse.
        ShowVerse(cboResult.Text)
    End Sub

    Private Sub tmrBible_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrBible.Tick
        If mblnStatus Then
            ' While busy, the bar steps by 10 per tick; after 100 the value becomes 110 and is
            ' reset to 0, so it cycles 0, 10 … 100, 0.
            mbytPercent += 10
            If mbytPercent > 100 Then mbytPercent = 0
            pbStatus.Value = mbytPercent
            ' DoEvents lets the window repaint and respond during the busy period.
            Application.DoEvents()
        Else

            tsNow = Now.TimeOfDay
            ' Running time is the difference from tsStart, shown as hh:mm:ss with two digits per
            ' field, such as 01:05:09.
            tsDiff = tsNow.Subtract(tsStart)
            sbrMain.Panels(2).Text = Format(tsDiff.Hours, "00") & ":" & Format(tsDiff.Minutes, "00") & ":" & Format(tsDiff.Seconds, "00")
            sbrMain.Panels(2).ToolTipText = "    ...::: God Bless You :::...   " & vbCrLf & _
                "Total Running Time: " & _
                sbrMain.Panels(2).Text

            ' Panel 3 shows the current date and time, with a longer form in its tooltip.
            sbrMain.Panels(3).Text = Format(Now, "dd-MMM-yyyy hh:mm:ss tt")
            sbrMain.Panels(3).ToolTipText = Format(Now, "dddd, dd MMMM, yyyy hh:mm:ss tt")
        End If
    End Sub
#End Region

End Class
End Namespace
