' Drives the Bible reader form's chapter navigation, word search, hover effects, progress display
' and bookmarks. SearchResult builds one SQL query from the search text, search type and book
' range. It loads the rows through GetChapter, then rewrites the chapter's RTF to mark the matched
' words, with Status turning the progress bar on before the work and off after it. The twelve
' bookmarks live in the shared gstrBookMarks array: ClearBookMarks resets and saves them, then
' SetBookMarks copies them into the menu. The search, verse list and keyboard windows open only
' while their global flag is False.
#Region " Imports "

Imports System
Imports System.Drawing
Imports System.Text
Imports System.Windows.Forms
Imports RTBExVB
Imports System.Threading
Imports System.Timers
Imports System.io
Imports System.Data.OleDb

Imports System.Drawing.Printing
Imports Microsoft.VisualBasic

#End Region

Namespace Bible
Partial Public Class frmBible
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region " Global Variables "

#End Region

#Region " Private Functions "

    ''' <summary>
    ''' Steps to the next chapter from the selected tree node. A leaf moves to its next sibling. A
    ''' testament node (Tag "OT" or "NT") or any other node with children expands and descends
    ''' toward its first chapter.
    ''' </summary>
    Private Sub NextChapter()

        'What ever is selected, move to next node,
        'if there is no next node, select parent
        'then select grand parent nextnode firstnode
        If tvwChapter.SelectedNode.GetNodeCount(True) < 1 Then
            If tvwChapter.SelectedNode.NextNode IsNot Nothing Then
                tvwChapter.SelectedNode = tvwChapter.SelectedNode.NextNode
            Else
                If tvwChapter.SelectedNode.Parent.NextNode IsNot Nothing Then
                    tvwChapter.SelectedNode.Parent.Collapse()
                    tvwChapter.SelectedNode = tvwChapter.SelectedNode.NextNode.FirstNode
                Else
                    If tvwChapter.SelectedNode.Parent.Parent.NextNode IsNot Nothing Then
                        tvwChapter.SelectedNode.Parent.Collapse()
                        tvwChapter.SelectedNode = tvwChapter.SelectedNode.Parent.NextNode
                        ' After moving up a level, the recursive call runs these same rules again
                        ' on the newly selected node so the selection descends to a chapter.
                        NextChapter()
                    End If
                End If
            End If
        ElseIf CStr(tvwChapter.SelectedNode.Tag) = "OT" Or CStr(tvwChapter.SelectedNode.Tag) = "NT" Then
            ' An "OT" node expands its first child and selects that child's first child, two
            ' levels down. An "NT" node expands itself instead before descending the same two
            ' levels.
            If CStr(tvwChapter.SelectedNode.Tag) = "OT" Then
                tvwChapter.SelectedNode.FirstNode.Expand()
                tvwChapter.SelectedNode = tvwChapter.SelectedNode.FirstNode.FirstNode
            Else
                tvwChapter.SelectedNode.Expand()
                tvwChapter.SelectedNode = tvwChapter.SelectedNode.FirstNode.FirstNode
            End If
        Else
            ' Any other node with children is opened one level, and its first child is selected.
            If tvwChapter.SelectedNode.GetNodeCount(True) > 0 Then
                tvwChapter.SelectedNode.Expand()
                tvwChapter.SelectedNode = tvwChapter.SelectedNode.FirstNode
            End If
        End If
    End Sub

    Private Sub Search()

        If gblnSearch = False Then
            ' Shown modeless with this form as Owner, so it stays above the reader and minimizes
            ' with it.
            With New frmSearch
                .Owner = Me
                .Show()
            End With

        End If

    End Sub

    Private Sub VerseList()
        If gblnVerseList = False Then
            With New frmVerseList
                .Owner = Me
                .Show()
            End With

        End If

    End Sub

    Private Sub SearchResult()
        ' An empty or all-space search string does nothing, and the progress bar and cursor stay
        ' untouched.
        If Not Trim(mstrSearch) = "" Then
            Status(True)

            Application.DoEvents()
            ShowMsg("Please wait, Loading ...")
            Me.Cursor = Cursors.WaitCursor

            Dim strSQL As String
            ' Every variant ends in "AND (", so the loops below can tell the first term by a
            ' trailing "(" and add it without a connector. Compare mode joins the two tables on ID
            ' and searches both Scripture columns.
            Select Case gBible
                Case gcintEnglish
                    strSQL = "SELECT * FROM Bible_English" & _
                                        " WHERE BookId BETWEEN " & mintBookFrom & " AND " & mintBookTo & " AND ("
                Case gcintTamil
                    strSQL = "SELECT * FROM Bible_Tamil" & _
                                        " WHERE BookId BETWEEN " & mintBookFrom & " AND " & mintBookTo & " AND ("
                Case gcintCompare
                    strSQL = "SELECT Bible_English.ID, Bible_English.BookID, Bible_English.Chapter, Bible_English.Verse, Bible_English.Scripture AS EScripture, Bible_Tamil.Scripture AS TScripture FROM Bible_English INNER JOIN Bible_Tamil ON Bible_English.ID = Bible_Tamil.ID" & _
                    " WHERE ((Bible_English.BookId BETWEEN " & mintBookFrom & " AND " & mintBookTo & ") OR (Bible_Tamil.BookId BETWEEN " & mintBookFrom & " AND " & mintBookTo & ")) AND ("
            End Select

            Dim bytNumOfWord As Byte
            ' Splitting on single spaces leaves empty entries for repeated spaces, which the loops
            ' skip. At least one entry is non-empty because the trimmed text was checked above.
            Dim strValues() As String = Split(mstrSearch, " ")
            Dim bytOldChapterLook As Byte
            Dim strWord As String
            Select Case mbytSearchType
                Case 1 'AND
                    For bytNumOfWord = 0 To UBound(strValues)
                        If Not strValues(bytNumOfWord) = "" Then
                            If mblnPartial Then
                                ' Without the partial option, the pattern needs a space before the
                                ' word, so "love" becomes '% love%'. That matches " love" and "
                                ' lovely" but not "glove", nor a word at the very start of the
                                ' scripture.
                                strWord = "'%" & Pattern(strValues(bytNumOfWord)) & "%'"
                            Else
                                strWord = "'% " & Pattern(strValues(bytNumOfWord)) & "%'"
                            End If
                            If gBible = gcintCompare Then
                                ' Example for English with "faith hope": the query ends "AND (
                                ' Scripture LIKE '%faith%' AND Scripture LIKE '%hope%') ORDER BY
                                ' ID".
                                If Strings.Right(strSQL, 1) = "(" Then
                                    strSQL = strSQL & " (Bible_English.Scripture LIKE " & strWord & " OR Bible_Tamil.Scripture LIKE " & strWord & ")"
                                Else
                                    strSQL = strSQL & " AND (Bible_English.Scripture LIKE " & strWord & " OR Bible_Tamil.Scripture LIKE " & strWord & ")"
                                End If
                            Else
                                If Strings.Right(strSQL, 1) = "(" Then
                                    strSQL = strSQL & " Scripture LIKE " & strWord
                                Else
                                    strSQL = strSQL & " AND Scripture LIKE " & strWord
                                End If
                            End If
                        End If
                    Next bytNumOfWord
                    If gBible = gcintCompare Then
                        strSQL &= ") ORDER BY Bible_Tamil.ID"
                    Else
                        strSQL &= ") ORDER BY ID"
                    End If
                Case 2 'OR
                    ' Builds the query the same way as the AND case, but joins the terms with OR,
                    ' so a verse matching any one word is returned.
                    For bytNumOfWord = 0 To UBound(strValues)
                        If Not strValues(bytNumOfWord) = "" Then
                            If mblnPartial Then
                                strWord = "'%" & Pattern(strValues(bytNumOfWord)) & "%'"
                            Else
                                strWord = "'% " & Pattern(strValues(bytNumOfWord)) & "%'"
                            End If
                            If gBible = gcintCompare Then
                                If Strings.Right(strSQL, 1) = "(" Then
                                    strSQL = strSQL & " (Bible_English.Scripture LIKE " & strWord & " OR Bible_Tamil.Scripture LIKE " & strWord & ")"
                                Else
                                    strSQL = strSQL & " OR (Bible_English.Scripture LIKE " & strWord & " OR Bible_Tamil.Scripture LIKE " & strWord & ")"
                                End If
                            Else
                                If Strings.Right(strSQL, 1) = "(" Then
                                    strSQL = strSQL & " Scripture LIKE " & strWord
                                Else
                                    strSQL = strSQL & " OR Scripture LIKE " & strWord
                                End If
                            End If
                        End If
                    Next bytNumOfWord
                    If gBible = gcintCompare Then
                        strSQL &= ") ORDER BY Bible_Tamil.ID"
                    Else
                        strSQL &= ") ORDER BY ID"
                    End If
               Case 3 'Exact
                    ' The whole search text is one pattern, with single quotes doubled for SQL. It
                    ' always needs a leading space, whatever the partial option says.
                    strWord = "'% " & Replace(mstrSearch, "'", "''") & "%'"
                    If gBible = gcintCompare Then
                        strSQL = strSQL & " (Bible_English.Scripture LIKE " & strWord & " OR Bible_Tamil.Scripture LIKE " & strWord & "))" & " ORDER BY Bible_Tamil.ID"
                    Else
                        strSQL = strSQL & " Scripture LIKE " & strWord & ") ORDER BY ID"
                    End If

            End Select
            Application.DoEvents()

            ' GetChapter runs with gChapterLook set to 2 for the search results, then the old
            ' value is restored so normal chapter display keeps its setting.
            bytOldChapterLook = gChapterLook
            gChapterLook = 2
            GetChapter("1:1", strSQL)
            gChapterLook = bytOldChapterLook

            Dim oString As New StringBuilder
            ' Highlighting edits the text of the RTF markup, not its control words or font table.
            ' The replacement is ordinal, so only matches with the same case get marked.
            oString.Append(rtfChapter.Rtf)
            ' An exact search marks the whole phrase bold with a wavy underline. Otherwise each
            ' word is made bold first, and then the full search text, if it appears as typed, also
            ' gets the wavy underline.
            If mbytSearchType = 3 Then
                ReplaceRtfText(oString, mstrSearch, "\ulwave\b " & FixStr(mstrSearch) & "\b0\ul0 ")
            Else
                For bytNumOfWord = 0 To UBound(strValues)
                    If Not strValues(bytNumOfWord) = "" Then
                        ReplaceRtfText(oString, strValues(bytNumOfWord), "\b " & FixStr(strValues(bytNumOfWord)) & "\b0 ")
                    End If
                Next bytNumOfWord
                ReplaceRtfText(oString, mstrSearch, "\ulwave\b " & FixStr(mstrSearch) & "\b0\ul0 ")
            End If

            Application.DoEvents()
            rtfChapter.Rtf = oString.ToString()
            ' The search text is shown in status panel 1 when mblnLang is set, otherwise in the
            ' chapter label.
            If mblnLang Then
                sbrMain.Panels(1).ToolTipText = mstrSearch
                sbrMain.Panels(1).Text = mstrSearch
            Else
                lblChapter.Text = mstrSearch
            End If

            ShowMsg("Ready")
            Me.Cursor = Cursors.Default
            Status(False)
        End If

    End Sub

    ''' <summary>
    ''' Splits the client area into a 3 by 3 grid and picks a logo image by the cell under the
    ''' mouse, laid out like a keypad: 7 to 9 on top, 4 to 6 in the middle, 1 to 3 at the bottom.
    ''' Example: a 300 by 300 area gives limits 100 and 200, so (250, 50) picks 9. The strict
    ''' comparisons leave the image unchanged on a grid line or at 0.
    ''' </summary>
    Private Sub LogoMove(ByVal e As MouseEventArgs)

        Dim intX1 As Integer
        Dim intX2 As Integer
        Dim intY1 As Integer
        Dim intY2 As Integer

        intX1 = CInt(Me.ClientRectangle.Width / 3)
        intX2 = intX1 * 2

        intY1 = CInt(Me.ClientRectangle.Height / 3)
        intY2 = intY1 * 2

        If e.X > 0 And e.X < intX1 Then
            If e.Y > 0 And e.Y < intY1 Then
                lblLogo.ImageIndex = 7
            ElseIf e.Y > intY1 And e.Y < intY2 Then
                lblLogo.ImageIndex = 4
            ElseIf e.Y > intY2 Then
                lblLogo.ImageIndex = 1
            End If
        ElseIf e.X > intX1 And e.X < intX2 Then
            If e.Y > 0 And e.Y < intY1 Then
                lblLogo.ImageIndex = 8
            ElseIf e.Y > intY1 And e.Y < intY2 Then
                lblLogo.ImageIndex = 5
            ElseIf e.Y > intY2 Then
                lblLogo.ImageIndex = 2
            End If
        ElseIf e.X > intX2 Then
            If e.Y > 0 And e.Y < intY1 Then
                Me.lblLogo.ImageIndex = 9
            ElseIf e.Y > intY1 And e.Y < intY2 Then
                lblLogo.ImageIndex = 6
            ElseIf e.Y > intY2 Then
                lblLogo.ImageIndex = 3
            End If
        End If

    End Sub

#End Region

#Region " Public Functions "

    ''' <summary>
    ''' True resets the progress bar to 0, shows it, and switches the timer to 100 ms with
    ''' mblnStatus set and mbytPercent at 10. False hides the bar and puts the timer back to 1000
    ''' ms.
    ''' </summary>
    Public Sub Status(ByVal blnFlag As Boolean)

        If blnFlag Then
            sbpDate.BorderStyle = StatusBarPanelBorderStyle.None
            pbStatus.Value = 0
            pbStatus.Visible = True
            tmrBible.Interval = 100
            mblnStatus = True
            mbytPercent = 10
            Application.DoEvents()
        Else
            sbpDate.BorderStyle = StatusBarPanelBorderStyle.Sunken
            pbStatus.Visible = False
            tmrBible.Interval = 1000
            ' Refreshes the status bar so the hidden progress bar and restored panel border are
            ' redrawn at once.
            sbrMain.Refresh()
            mblnStatus = False
        End If

    End Sub

#End Region

#Region " Control Events "

    Private Sub lblChapter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblChapter.Click

    End Sub

    Private Sub lblArrow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblArrow.Click

    End Sub

    Private Sub lblLogo_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lblLogo_Click_2(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLogo.Click
    End Sub


#End Region

    ''' <summary>
    ''' Copies bookmark slots 0 to 11 into the twelve bookmark menu items in order.
    ''' </summary>
    Private Sub SetBookMarks()
        mnuBible_Bookmark1.Text = gstrBookMarks(0)
        mnuBible_Bookmark2.Text = gstrBookMarks(1)
        mnuBible_Bookmark3.Text = gstrBookMarks(2)
        mnuBible_Bookmark4.Text = gstrBookMarks(3)
        mnuBible_Bookmark5.Text = gstrBookMarks(4)
        mnuBible_Bookmark6.Text = gstrBookMarks(5)
        mnuBible_Bookmark7.Text = gstrBookMarks(6)
        mnuBible_Bookmark8.Text = gstrBookMarks(7)
        mnuBible_Bookmark9.Text = gstrBookMarks(8)
        mnuBible_Bookmark10.Text = gstrBookMarks(9)
        mnuBible_Bookmark11.Text = gstrBookMarks(10)
        mnuBible_Bookmark12.Text = gstrBookMarks(11)
    End Sub

    ''' <summary>
    ''' Resets all twelve slots to the "( None )" placeholder. It saves them before refreshing the
    ''' menu, so what is stored matches what is shown.
    ''' </summary>
    Private Sub ClearBookMarks()
        gstrBookMarks(0) = "( None )"
        gstrBookMarks(1) = "( None )"
        gstrBookMarks(2) = "( None )"
        gstrBookMarks(3) = "( None )"
        gstrBookMarks(4) = "( None )"
        gstrBookMarks(5) = "( None )"
        gstrBookMarks(6) = "( None )"
        gstrBookMarks(7) = "( None )"
        gstrBookMarks(8) = "( None )"
        gstrBookMarks(9) = "( None )"
        gstrBookMarks(10) = "( None )"
        gstrBookMarks(11) = "( None )"
        SaveBookMarks()
        SetBookMarks()
    End Sub


    Private Sub KeyboardLayout()

        If gblnKb = False Then
            With New frmKeyboard
                .Owner = Me
                .Show()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Returns True at the first ASCII digit 0 to 9 and stops scanning there. An empty string gives
    ''' False.
    ''' </summary>
    Private Function HasNumber(ByVal strText As String) As Boolean
        Dim chrChar As Char
        Dim i As Integer
        HasNumber = False
        For i = 0 To strText.Length - 1
            chrChar = strText(i)
            If chrChar >= "0" And chrChar <= "9" Then HasNumber = True : Exit For
        Next i

    End Function

    ''' <summary>
    ''' Selects the word under the mouse in the reader and puts it into status bar panel 0. Words end
    ''' at white space; in English also at punctuation.
    ''' </summary>
    Private Sub SelectText(ByVal e As MouseEventArgs)
        Dim strText As String = rtfChapter.Text
        ' This is the index of the character nearest the mouse. The two loops widen it to the
        ' half-open range from intStart to intEnd. Example: in "in the" with the pointer on the
        ' space at index 2, the back loop moves to 0 and the forward loop stays at 2, so "in" is
        ' selected.
        Dim intStart As Integer = rtfChapter.GetCharIndexFromPosition(New Point(e.X, e.Y))
        Dim intEnd As Integer = intStart
        Do While intStart > 0 AndAlso Not IsWordEnd(strText(intStart - 1))
            intStart -= 1
        Loop
        Do While intEnd < strText.Length AndAlso Not IsWordEnd(strText(intEnd))
            intEnd += 1
        Loop
        rtfChapter.Select(intStart, intEnd - intStart)
        sbrMain.Panels(0).Text = rtfChapter.SelectedText
    End Sub

    ''' <summary>
    ''' White space always ends a word. In English mode any character that is not a letter, digit or
    ''' apostrophe also ends it, so "Lord's" stays whole. In any other mode only white space counts,
    ''' which keeps Tamil vowel signs, combining marks that Char.IsLetterOrDigit rejects, inside the
    ''' word.
    ''' </summary>
    Private Function IsWordEnd(ByVal chrChar As Char) As Boolean
        If Char.IsWhiteSpace(chrChar) Then Return True
        Return gBible = gcintEnglish AndAlso Not (Char.IsLetterOrDigit(chrChar) OrElse chrChar = "'"c)
    End Function

    Private Sub pbLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbLogo.Click

    End Sub

    Private Sub lblLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
End Class
End Namespace
