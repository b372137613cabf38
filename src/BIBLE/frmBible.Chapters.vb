' Builds and navigates the chapter view of the Bible form. GetChapter runs a query on the "B"
' connection and turns each row into RTF paragraphs in rtfChapter. It uses either a one-text
' layout from the Scripture column or a paired layout that prints TScripture and EScripture one
' under the other. ShowVerse parses a "Book-Chapter:Verse" reference, selects the tree node tagged
' "bookID:chapter" and highlights the search words in the loaded text. The tree is walked as root
' nodes tagged "OT" or "NT", book nodes below them and chapter leaves below those. GetChapter
' leaves "<book>-<chapter>:1" in the status panel and the row count in rtfChapter.Tag, and MovePtr
' reads both to report the caret's verse.
Option Strict Off
Option Explicit On

Imports System.Text

Namespace Bible
Partial Public Class frmBible
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds rtfChapter from the rows of strSQL, which must return BookID, Chapter and Verse
    ''' columns, plus Scripture, or TScripture and EScripture in the paired mode. strFlag is
    ''' "book:chapter" and supplies the chapter number shown in the status bar and the label. The
    ''' whole RTF document is built in a StringBuilder and assigned once, with window painting
    ''' locked meanwhile.
    ''' </summary>
    Private Sub GetChapter(ByVal strFlag As String, ByVal strSQL As String)
        Dim objConn As System.Data.OleDb.OleDbConnection
        Dim objRead As System.Data.OleDb.OleDbDataReader
        Dim objCmd As System.Data.OleDb.OleDbCommand
        Dim bytBookLast, bytChapLast, bytPos As Byte
        Dim strVerse As String
        Dim bytCurBKey, bytCurCKey As Byte
        Dim sb As StringBuilder = New StringBuilder
        Dim strHead As String
        Dim bytFontSize As Byte
        Dim bytVerseStart As Byte

        ' Splits strFlag at its first colon: for "19:23" bytPos is 3, bytBookLast gets 19 and
        ' bytChapLast gets 23; the implicit string-to-Byte conversions rely on Option Strict Off
        ' and accept only 0 to 255.
        bytPos = InStr(strFlag, ":")
        bytBookLast = Mid(strFlag, 1, bytPos - 1) : bytChapLast = Mid(strFlag, bytPos + 1)

        ' The reader stays open on objConn until after the RTF is assigned, and the connection is
        ' released through CloseConnection at the end.
        objConn = StartConnection("B")
        objCmd = New System.Data.OleDb.OleDbCommand
        objCmd.CommandType = CommandType.Text
        objCmd.CommandText = strSQL
        objCmd.Connection = objConn
        objRead = objCmd.ExecuteReader()

        objCmd.Dispose()

        Dim intIndex As Integer
        Dim strParent As String

        ' The tooltip of status panel 1 gets the part of the parent node's Tag before its first
        ' hyphen, then "-chapter". A parent tag "A-B" with chapter 7 gives "A-7", and the panel
        ' text becomes "A-7:1". When the tag has no hyphen after position 0, the tooltip keeps its
        ' previous text and the chapter is appended to that.
        If Me.tvwChapter.SelectedNode IsNot Nothing Then
            If Me.tvwChapter.SelectedNode.Parent IsNot Nothing Then
                strParent = Me.tvwChapter.SelectedNode.Parent.Tag
                intIndex = strParent.IndexOf("-")
                If intIndex > 0 Then
                    Me.sbrMain.Panels(1).ToolTipText = strParent.Substring(0, intIndex)
                End If
            End If
        End If
        Me.sbrMain.Panels(1).ToolTipText &= "-" & bytChapLast.ToString

        Me.sbrMain.Panels(1).Text = Me.sbrMain.Panels(1).ToolTipText & ":1"
        ' Needs a selected node with a parent; this line, unlike the block above, does not test
        ' for them.
        Me.lblChapter.Text = Me.tvwChapter.SelectedNode.Parent.Text & " - " & bytChapLast

        ' ShowMsg repaints the status panel before the long load starts.
        ShowMsg("Please wait, Loading ...")
        Application.DoEvents()


        ' LockWindowUpdate with the box's handle stops Windows from painting it until
        ' LockWindowUpdate(0) near the end, so the text is not redrawn while it is replaced.
        LockWindowUpdate(Me.rtfChapter.Handle.ToInt32())

        ' Both keys are reset to 0 so the first row always differs from them and builds the
        ' reference prefix.
        bytBookLast = 0 : bytChapLast = 0
        Dim intVerseCount As Integer
        ' Below gcintCompare the view shows one text in one font; otherwise it shows the paired
        ' Tamil and English layout of the Else branch.
        If gBible < gcintCompare Then
            Dim strFonts, strFontStart, strFontEnd As String
            ' The Tamil setting pads verse numbers in layout 0 to width 3, the other setting to
            ' width 5 (see Fmt).
            If gBible = gcintTamil Then
                strFonts = "{\f0\fnil\fprq2\fcharset0 " & gTamilFont & ";}"
                strFontStart = GetRTFColor(gTamilNumberColor)
                strFontEnd = GetRTFColor(gTamilForeColor)
                bytFontSize = gTamilFontSize
                bytVerseStart = 3
            Else
                strFonts = "{\f0\froman\fprq2\fcharset0 " & gEnglishFont & ";}"
                strFontStart = GetRTFColor(gEnglishNumberColor)
                strFontEnd = GetRTFColor(gEnglishForeColor)
                bytFontSize = gEnglishFontSize
                bytVerseStart = 5
            End If
            ' The color table begins with an empty entry, so the two GetRTFColor results become
            ' \cf1, for verse numbers and references, and \cf2, for the scripture text.
            strHead = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033\deflangfe1033{\fonttbl" & strFonts & "}{\colortbl;" & strFontStart & strFontEnd & "}\viewkind4\uc1\pard"
            Select Case gChapterLook
                Case 0 : strHead &= "\fi-300\li360"
                Case 1 : strHead &= "\fi-300\li360"
                Case 2 : strHead &= "\fi-300\li360"
                Case 3 : strHead &= "\fi10\li100"
                Case 4 : strHead &= "\fi10\li100"

                Case 5 : strHead &= "\fi-300\li360"
                Case 6 : strHead &= "\fi-300\li360"
                Case 7 : strHead &= "\fi-300\li360"
                Case 8 : strHead &= "\fi10\li100"
                Case 9 : strHead &= "\fi10\li100"
            End Select
            ' RTF font sizes are in half-points, so a stored size of 4 gives \fs24, which is 12
            ' points.
            strHead &= "\adjustright\sb100\fs" & bytFontSize + 20

            sb.Append(strHead)
            intVerseCount = 0
            ' Application.DoEvents runs twice per row, so window messages, including user input,
            ' are handled while the reader is still open.
            Do While objRead.Read()
                intVerseCount += 1
                Application.DoEvents()
                bytCurBKey = objRead("BookID") : bytCurCKey = objRead("Chapter")
                'if the chapter or the book continues, are we going to the
                'next chapter or are we starting a new book?
                If bytBookLast <> bytCurBKey Or bytChapLast <> bytCurCKey Then
                    ' The prefix, such as "<short name> 3:", is rebuilt only when the book or
                    ' chapter changes. BookID is 1-based, so BookID 1 reads element 0 of the name
                    ' arrays.
                    bytBookLast = bytCurBKey
                    bytChapLast = bytCurCKey
                    Select Case gBookStyle
                        Case BookStyle.bsNone
                            strVerse = ""
                        Case BookStyle.bsShort
                            strVerse = gstrBooksNameShort(bytBookLast - 1) & " " & bytChapLast & ":"
                        Case BookStyle.bsLong
                            strVerse = gstrBooksNameLong(bytBookLast - 1) & " " & bytChapLast & ":"
                    End Select
                    strVerse = FixStr(strVerse)
                End If
                ' Layout 0 prints only the padded number, for example "  7. text". Layouts 1 and 2
                ' put the reference before the text, and 3 and 4 put it after. Layouts 5 to 7 put
                ' the reference on a paragraph of its own and repeat the number before the text.
                ' Layouts 8 and 9 put the reference above the text.
                Select Case gChapterLook
                    Case 0 'Both
                        sb.Append("\cf1\f0 " & Fmt(objRead("Verse").ToString, bytVerseStart) & ". \cf2" & FixStr(objRead("Scripture").ToString) & "\par")
                    Case 1 'Book & verse
                        sb.Append("\cf1\f0 " & strVerse & objRead("Verse").ToString & " \cf2" & FixStr(objRead("Scripture").ToString) & "\par")
                    Case 2 'Book Only
                        sb.Append("\cf1\f0 (" & strVerse & objRead("Verse").ToString & ") \cf2" & FixStr(objRead("Scripture").ToString) & "\par")
                    Case 3 'Swap Both
                        sb.Append("\cf2" & FixStr(objRead("Scripture").ToString) & "\cf1\f0 " & strVerse & objRead("Verse").ToString & "\par")
                    Case 4 'Swap Book Only
                        sb.Append("\cf2" & FixStr(objRead("Scripture").ToString) & "\cf1\f0 (" & strVerse & objRead("Verse").ToString & ")\par")

                    Case 5 'Both + Verse
                        sb.Append("\cf1\f0 " & strVerse & objRead("Verse").ToString & "\par " & objRead("Verse").ToString & ". \cf2" & FixStr(objRead("Scripture").ToString) & "\par")
                    Case 6 'Both + Verse(number only)
                        sb.Append("\cf1\f0 (" & strVerse & objRead("Verse").ToString & ")\par(" & objRead("Verse").ToString & ") \cf2" & FixStr(objRead("Scripture").ToString) & "\par")
                    Case 7 'Book Name & Verse + Verse
                        sb.Append("\cf1\f0 " & strVerse & objRead("Verse").ToString & "\par(" & objRead("Verse").ToString & ") \cf2" & FixStr(objRead("Scripture").ToString) & "\par")
                    Case 8 'Verse Alone
                        sb.Append("\cf1\f0 " & strVerse & objRead("Verse").ToString & "\par\cf2" & FixStr(objRead("Scripture").ToString) & "\par")
                    Case 9 'Paratype
                        sb.Append("\cf1\f0 (" & strVerse & objRead("Verse").ToString & ")\par\cf2" & FixStr(objRead("Scripture").ToString) & "\par")
                End Select
                Application.DoEvents()
            Loop
        Else
            ' The paired header declares four fonts, f0 for the Tamil text and f1 for the English
            ' text. \cf1 is the Tamil number color, \cf2 the Tamil text color and \cf3 the English
            ' text color. The size follows gEnglishFontSize.
            strHead = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033\deflangfe1033{\fonttbl" _
                & "{\f0\fnil\fprq2\fcharset0 Tamil Bible;}" _
                & "{\f1\froman\fprq2\fcharset0 Sitka Display}" _
                & "{\f2\fswiss\fcharset0 Sitka Display;}" _
                & "{\f3\froman\fprq2\fcharset0 Times New Roman;}" _
                & "}{\colortbl;" _
                & GetRTFColor(gTamilNumberColor) _
                & GetRTFColor(gTamilForeColor) _
                & GetRTFColor(gEnglishForeColor) _
                & "}\viewkind4\uc1\pard"

            ' Same indent choice per layout as in the single-text branch.
            Select Case gChapterLook
                Case 0 : strHead &= "\fi-300\li360"
                Case 1 : strHead &= "\fi-300\li360"
                Case 2 : strHead &= "\fi-300\li360"
                Case 3 : strHead &= "\fi10\li100"
                Case 4 : strHead &= "\fi10\li100"

                Case 5 : strHead &= "\fi-300\li360"
                Case 6 : strHead &= "\fi-300\li360"
                Case 7 : strHead &= "\fi-300\li360"
                Case 8 : strHead &= "\fi10\li100"
                Case 9 : strHead &= "\fi10\li100"
            End Select
            strHead &= "\adjustright\sb100\fs" & gEnglishFontSize + 20
            sb.Append(strHead)
            intVerseCount = 0
            ' Same reference-prefix logic as the first branch, repeated here for the paired rows.
            Do While objRead.Read()
                intVerseCount += 1
                Application.DoEvents()
                bytCurBKey = objRead("BookID") : bytCurCKey = objRead("Chapter")
                'if the chapter or the book continues, are we going to the
                'next chapter or are we starting a new book?
                If bytBookLast <> bytCurBKey Or bytChapLast <> bytCurCKey Then
                    bytBookLast = bytCurBKey
                    bytChapLast = bytCurCKey
                    Select Case gBookStyle
                        Case BookStyle.bsNone
                            strVerse = ""
                        Case BookStyle.bsShort
                            strVerse = gstrBooksNameShort(bytBookLast - 1) & " " & bytChapLast & ":"
                        Case BookStyle.bsLong
                            strVerse = gstrBooksNameLong(bytBookLast - 1) & " " & bytChapLast & ":"
                    End Select
                    strVerse = FixStr(strVerse)
                End If
                ' Each row makes two paragraphs: the Tamil text in \cf2 and \f0, then the English
                ' text in \cf3 and \f1. Leading spaces roughly line the English up under the Tamil
                ' text: 3 spaces after a bare number, the prefix length in layout 1 and one more
                ' in layout 2 for the parenthesis. Layout 0 here does not pad the number through
                ' Fmt.
                Select Case gChapterLook
                    Case 0 'Both
                        sb.Append("\cf1\f0 " & objRead("Verse").ToString & ". \cf2" & FixStr(objRead("TScripture").ToString) & "\par")
                        sb.Append(Space(3) & "\cf3\f1 " & FixStr(objRead("EScripture").ToString) & "\par")
                    Case 1 'Book & verse
                        sb.Append("\cf1\f0 " & strVerse & objRead("Verse").ToString & " \cf2" & FixStr(objRead("TScripture").ToString) & "\par")
                        sb.Append(Space(strVerse.Length) & "\cf3\f1 " & FixStr(objRead("EScripture").ToString) & "\par")
                    Case 2 'Book Only
                        sb.Append("\cf1\f0 (" & strVerse & objRead("Verse").ToString & ") \cf2" & FixStr(objRead("TScripture").ToString) & "\par")
                        sb.Append(Space(strVerse.Length + 1) & "\cf3\f1 " & FixStr(objRead("EScripture").ToString) & "\par")
                    Case 3 'Swap Both
                        sb.Append("\cf2" & FixStr(objRead("TScripture").ToString) & "\par")
                        sb.Append("\cf3\f1 " & FixStr(objRead("EScripture").ToString) & "\cf1\f0 " & strVerse & objRead("Verse").ToString & "\par")
                    Case 4 'Swap Book Only
                        sb.Append("\cf2" & FixStr(objRead("TScripture").ToString) & "\par")
                        sb.Append("\cf3\f1 " & FixStr(objRead("EScripture").ToString) & "\cf1\f0 (" & strVerse & objRead("Verse").ToString & ")\par")
                    Case 5 'Both + Verse
                        sb.Append("\cf1\f0 " & strVerse & objRead("Verse").ToString & " \par " & objRead("Verse").ToString & ". \cf2" & FixStr(objRead("TScripture").ToString) & "\par")
                        sb.Append(Space(3) & "\cf3\f1 " & FixStr(objRead("EScripture").ToString) & "\par")
                    Case 6 'Both + Verse (number only)
                        sb.Append("\cf1\f0 (" & strVerse & objRead("Verse").ToString & ") \par (" & objRead("Verse").ToString & ") \cf2" & FixStr(objRead("TScripture").ToString) & "\par")
                        sb.Append(Space(3) & "\cf3\f1 " & FixStr(objRead("EScripture").ToString) & "\par")
                    Case 7 'Book Name & Verse + Verse
                        sb.Append("\cf1\f0 " & strVerse & objRead("Verse").ToString & " \par (" & objRead("Verse").ToString & ") \cf2" & FixStr(objRead("TScripture").ToString) & "\par")
                        sb.Append(Space(3) & "\cf3\f1 " & FixStr(objRead("EScripture").ToString) & "\par")
                    Case 8 'Verse Alone
                        sb.Append("\cf1\f0 " & strVerse & objRead("Verse").ToString & " \par\cf2" & FixStr(objRead("TScripture").ToString) & "\par")
                        sb.Append("\cf3\f1 " & FixStr(objRead("EScripture").ToString) & "\par")
                    Case 9 'Paratype
                        sb.Append("\cf1\f0 (" & strVerse & objRead("Verse").ToString & ") \par\cf2" & FixStr(objRead("TScripture").ToString) & "\par")
                        sb.Append("\cf3\f1 " & FixStr(objRead("EScripture").ToString) & "\par")
                End Select
                Application.DoEvents()
            Loop
        End If
        ' Closes the last paragraph, resets the paragraph and color, and ends the RTF group opened
        ' by "{\rtf1".
        sb.Append("\par\pard\cf0\f1\par}")
        ' Assigning Rtf replaces the whole content at once; the caret then goes to the top.
        Me.rtfChapter.Rtf = sb.ToString
        Me.rtfChapter.SelectionStart = 0
        objRead.Close()
        objRead = Nothing
        CloseConnection(objConn)
        ' The row count is kept in Tag because MovePtr uses it as the highest verse number to look
        ' for.
        Me.rtfChapter.Tag = intVerseCount
        LockWindowUpdate(0)
        ShowMsg()
    End Sub
    ''' <summary>
    ''' Takes a reference such as "John-3:16", selects its chapter in the tree and highlights
    ''' mstrSearch after the verse. With that input strFirst is "John", strSecond "3" and strSearch
    ''' "16". Input whose first hyphen is at position 0, or that has no hyphen, does nothing. A
    ''' reference without a colon after the hyphen makes Substring get a negative length and throw.
    ''' </summary>
    Public Sub ShowVerse(ByVal strVerse As String)
        Dim strFirst, strSecond, strTag, strRef As String
        Dim strSearch As String
        Dim intSepPos, intPrevPos As Integer
        Dim objConn As System.Data.OleDb.OleDbConnection
        Dim objRead As System.Data.OleDb.OleDbDataReader
        Dim objCmd As System.Data.OleDb.OleDbCommand
        Dim intPos, intStart As Integer
        Dim node As TreeNode

        If strVerse.IndexOf("-") > 0 Then
            Application.DoEvents()
            intSepPos = strVerse.IndexOf("-")
            strFirst = strVerse.Substring(0, intSepPos)
            intPrevPos = intSepPos + 1
            intSepPos = strVerse.IndexOf(":", intPrevPos)
            strSecond = strVerse.Substring(intPrevPos, intSepPos - intPrevPos)
            strSearch = strVerse.Substring(intSepPos + 1)
            ' OleDb matches "?" placeholders by position, not by name, so the four parameters
            ' below must stay in this order. The same text is tried against all four name columns.
            strRef = "SELECT * FROM Books WHERE EName = ?" _
                & " OR ESName = ?" _
                & " OR TName = ?" _
                & " OR TSName = ?"

            objConn = StartConnection("B")
            objCmd = New System.Data.OleDb.OleDbCommand
            objCmd.CommandType = CommandType.Text
            objCmd.CommandText = strRef
            objCmd.Connection = objConn
            objCmd.Parameters.AddWithValue("EName", strFirst)
            objCmd.Parameters.AddWithValue("ESName", strFirst)
            objCmd.Parameters.AddWithValue("TName", strFirst)
            objCmd.Parameters.AddWithValue("TSName", strFirst)
            objRead = objCmd.ExecuteReader()

            objCmd.Dispose()
            ' Only the first matching book is used. Its ID and the chapter form "ID:chapter", the
            ' tag format the tree nodes are compared against.
            If objRead.Read() Then
                strTag = objRead("ID").ToString & ":" & strSecond
            End If
            Application.DoEvents()
            ' Searches every root and its descendants; the highlighting below then works on
            ' whatever rtfChapter holds after this selection.
            For Each node In Me.tvwChapter.Nodes
                FindNodeTag(node, strTag)
            Next


            LockWindowUpdate(Me.rtfChapter.Handle.ToInt32())
            ' The highlighting below searches only from this match onward, or from the start when
            ' the verse is not in the chapter, and Find marks just the first occurrence of each word
            ' after it.
            intPos = Me.rtfChapter.Find(strSearch, RichTextBoxFinds.NoHighlight)
            ' Find returns -1 when the verse text is absent, so the search start falls back to the
            ' top.
            If intPos < 0 Then intPos = 0

            ' Search type 3 colors the whole phrase red as one match. Any other type splits
            ' mstrSearch on spaces and shows each word in bold black on yellow.
            If mbytSearchType = 3 Then
                intStart = Me.rtfChapter.Find(mstrSearch, intPos, RichTextBoxFinds.NoHighlight)
                If intStart > -1 Then
                    Me.rtfChapter.SelectionStart = intStart
                    Me.rtfChapter.SelectionLength = mstrSearch.Length
                    Me.rtfChapter.SelectionColor = Color.Red
                End If
            Else
                Dim strWords() As String
                Dim intCount As Integer
                strWords = Split(mstrSearch)
                For intCount = 0 To UBound(strWords)
                    intStart = Me.rtfChapter.Find(strWords(intCount), intPos, RichTextBoxFinds.NoHighlight)
                    If intStart > -1 Then
                        Me.rtfChapter.SelectionStart = intStart
                        Me.rtfChapter.SelectionLength = strWords(intCount).Length
                        Me.rtfChapter.SelectionColor = Color.Black
                        Me.rtfChapter.SelectionBackColor = Color.Yellow
                        Me.rtfChapter.SelectionFont = New Drawing.Font(Me.rtfChapter.SelectionFont, FontStyle.Bold)
                        Me.rtfChapter.SelectionBackColor = Color.Yellow
                    End If
                Next
            End If
            ' Moving the caret to the end and then back to the match makes the box scroll up to
            ' reach the verse; the zero-length selection leaves no text selected.
            Me.rtfChapter.SelectionStart = Me.rtfChapter.Text.Length
            Me.rtfChapter.SelectionStart = intPos
            Me.rtfChapter.SelectionLength = 0
            LockWindowUpdate(0)

            ' The reader and connection stay open until after the highlighting, since objRead was
            ' opened in this branch only.
            objRead.Close()
            objRead = Nothing
            CloseConnection(objConn)
        End If
    End Sub

    'Needs the Reference Node and the tage to be looked for
    Private Sub FindNodeTag(ByRef tn As TreeNode, ByVal strTag As String)
        'First check if the current tag is like we are looking for
        'otherwise recursively check the children

        If CStr(tn.Tag) = strTag Then
            ' The search does not stop here, so when several nodes carry the same tag the last one
            ' visited in depth-first order stays selected. Children of a matching node are not
            ' searched.
            tvwChapter.SelectedNode = tn
        Else
            Dim node As TreeNode
            For Each node In tn.Nodes
                FindNodeTag(node, strTag)
            Next
        End If
    End Sub
    'Takes the string and the byte as source
    'strSrc - The Source (Verse Number) to be modified with padding for better look!
    'bytSize - The size of the maximum length of the string that we are using!
    Private Function Fmt(ByVal strSrc As String, ByVal bytSize As Byte) As String
        ' Left-pads with spaces to bytSize characters; "12" with size 5 becomes "   12", and
        ' strings of that length or longer are returned unchanged.
        If Len(strSrc) < bytSize Then Fmt = Space(bytSize - Len(strSrc)) & strSrc Else Fmt = strSrc
    End Function

    Private Sub ResizeView()
        ' The tree is 175 pixels wide under the toolbar. With the menu item checked, the text box
        ' starts 15 pixels right of the tree, leaving a strip where lblArrow sits at x = tree
        ' width + 2. Unchecked, the text box starts at x 15, the arrow at x 2, and the tree bounds
        ' are still set.
        If Me.mnuView_BooksAndChapters.Checked Then
            Me.tvwChapter.SetBounds(0, Me.ClientRectangle.Top + Me.tbrMain.Height + 3, 175, Me.ClientRectangle.Height - (Me.tbrMain.Top + Me.tbrMain.Height + Me.sbrMain.Height + 3))
            Me.rtfChapter.SetBounds(Me.tvwChapter.Width + 15, Me.ClientRectangle.Top + Me.tbrMain.Height + 3, Me.ClientRectangle.Width - (Me.tvwChapter.Width + 15), Me.ClientRectangle.Height - (Me.tbrMain.Top + Me.tbrMain.Height + Me.sbrMain.Height + 2))
            Me.lblArrow.Location = New Point(Me.tvwChapter.Width + 2, Me.tbrMain.Top + Me.tbrMain.Height + 3)
            Me.lblLogo.Location = New Point(Me.ClientRectangle.Width - Me.lblLogo.Width, Me.ClientRectangle.Top)
        Else
            Me.tvwChapter.SetBounds(0, Me.ClientRectangle.Top + Me.tbrMain.Height + 3, 175, Me.ClientRectangle.Height - (Me.tbrMain.Top + Me.tbrMain.Height + Me.sbrMain.Height + 3))

            Me.rtfChapter.SetBounds(15, Me.ClientRectangle.Top + Me.tbrMain.Height + 3, Me.ClientRectangle.Width - 15, Me.ClientRectangle.Height - (Me.tbrMain.Top + Me.tbrMain.Height + Me.sbrMain.Height + 2))

            Me.lblArrow.Location = New Point(2, Me.tbrMain.Top + Me.tbrMain.Height + 3)
            Me.lblLogo.Location = New Point(Me.ClientRectangle.Width - Me.lblLogo.Width, Me.ClientRectangle.Top)
        End If

        ' The status panel takes the width left after the verse, time and date panels and 20
        ' pixels. On a window too narrow for that it keeps its previous width.
        Dim intDiff As Integer = Me.ClientRectangle.Width - (Me.sbpVerse.Width + Me.sbpTime.Width + Me.sbpDate.Width + 20)
        If intDiff > 0 Then
            Me.sbpStatus.Width = intDiff
        End If
        ' The progress bar is laid over the date panel, whose left edge is the sum of the three
        ' panels before it; 4 pixels are added on the left and 6 are taken from the width and
        ' height as margins.
        Me.pbStatus.SetBounds(
            Me.sbpStatus.Width + Me.sbpVerse.Width + Me.sbpTime.Width + 4,
                                Me.sbrMain.Top + 4, Me.sbpDate.Width - 6,
                                Me.sbrMain.Height - 6
            )
    End Sub

    Private Sub ShowTitle()
        Dim strTitle As String
        strTitle = Me.tvwChapter.SelectedNode.Parent.Tag
        strTitle = Mid(strTitle, 1, InStr(strTitle, "-") - 1)
    End Sub
    Private Sub MovePtr()
        Dim point1 As Point
        Dim intVerseCount As Integer

        ' Places lblArrow beside the caret's line and shows the caret's verse number in status
        ' panel 1. The point is in the text box's client coordinates, and 35 is added to Y for the
        ' arrow, so a caret line at Y 100 puts the arrow at Y 135.
        point1 = Me.rtfChapter.GetPositionFromCharIndex(Me.rtfChapter.SelectionStart)
        ' Label should be visible if its between first and last verse in one screen!
        If point1.Y > Me.rtfChapter.Top - 35 And point1.Y < Me.rtfChapter.Height - Me.rtfChapter.Top Then
            point1.X = Me.lblArrow.Location.X
            point1.Y += 35
            Me.lblArrow.Location = point1
            Me.lblArrow.Visible = True
        Else
            Me.lblArrow.Visible = False
        End If

        ' Tag holds the row count stored by GetChapter, the highest verse number to try.
        intVerseCount = Me.rtfChapter.Tag
        Dim intLine As Integer
        Dim intPos As Integer
        Dim strText As String
        'If the cursor is in the 1st position minimum line is 1!
        If Me.rtfChapter.SelectionStart > 0 Then
            ' Takes the text up to the first line break at or after the caret, then tries verse
            ' numbers from highest to lowest. The first number found anywhere in that text wins:
            ' in a 30-verse chapter with the caret in verse 12, the numbers 30 down to 13 are
            ' absent and "12" is found. Digits in the scripture text or the reference prefix count
            ' as well. If nothing matches, the loop ends with intLine at 0.
            intPos = Me.rtfChapter.Text.IndexOfAny(vbCrLf.ToCharArray, Me.rtfChapter.SelectionStart)
            If intPos > 0 Then
                strText = Mid(Me.rtfChapter.Text, 1, intPos)
                For intLine = intVerseCount To 1 Step -1
                    intPos = InStr(strText, intLine.ToString)
                    If intPos > 0 Then Exit For
                Next
                Me.sbrMain.Panels(1).Text = Me.sbrMain.Panels(1).ToolTipText & ":" & intLine
            End If
        End If
    End Sub
    ''' <summary>
    ''' DoEvents lets the new status text paint before the caller continues with blocking work.
    ''' </summary>
    Private Sub ShowMsg(Optional ByVal strMsg As String = "Ready")
        'Shows Messages in the Status Bar for the User
        Me.sbrMain.Panels(0).Text = strMsg
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Moves to a chapter of the previous book. A leaf is treated as a chapter, its parent as a
    ''' book and a root tagged "OT" or "NT" as a testament. At the first book of a testament, the
    ''' code climbs to the parent and calls itself again. From "NT" it opens the last book of the
    ''' previous root and selects that book's first chapter. From "OT" it goes to the first chapter
    ''' of the first book.
    ''' </summary>
    Private Sub PreviousBook()
        If Me.tvwChapter.SelectedNode.GetNodeCount(True) < 1 Then
            If Me.tvwChapter.SelectedNode.Parent.PrevNode IsNot Nothing Then
                Me.tvwChapter.SelectedNode.Parent.Collapse()
                Me.tvwChapter.SelectedNode.PrevNode.Expand()
                Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.PrevNode
                Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.FirstNode
            Else
                If Me.tvwChapter.SelectedNode.Parent.Parent IsNot Nothing Then
                    Me.tvwChapter.SelectedNode.Parent.Collapse()
                    Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.Parent
                    PreviousBook()
                End If
            End If
        Else
            If CStr(Me.tvwChapter.SelectedNode.Tag) = "OT" Or CStr(Me.tvwChapter.SelectedNode.Tag) = "NT" Then
                If CStr(Me.tvwChapter.SelectedNode.Tag) = "OT" Then
                    Me.tvwChapter.SelectedNode.FirstNode.Expand()
                    Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.FirstNode.FirstNode
                Else
                    Me.tvwChapter.SelectedNode.PrevNode.LastNode.Expand()
                    Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.PrevNode.LastNode.FirstNode
                End If
            Else
                ' A book node with an earlier sibling selects that book's first chapter; with
                ' none, the code climbs to the testament and repeats.
                If Me.tvwChapter.SelectedNode.PrevNode IsNot Nothing Then
                    Me.tvwChapter.SelectedNode.Collapse()
                    Me.tvwChapter.SelectedNode.PrevNode.Expand()
                    Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.PrevNode.FirstNode
                Else
                    If Me.tvwChapter.SelectedNode.Parent IsNot Nothing Then
                        Me.tvwChapter.SelectedNode.Collapse()
                        Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.Parent
                        PreviousBook()
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Moves to the first chapter of the next book. At the last book of a testament, it selects the
    ''' next testament and calls itself again, so that testament's first book is opened. The leaf
    ''' branch reads Parent.Parent, so chapters must sit two levels below a root.
    ''' </summary>
    Private Sub NextBook()
        If Me.tvwChapter.SelectedNode.GetNodeCount(True) < 1 Then
            If Me.tvwChapter.SelectedNode.Parent.NextNode IsNot Nothing Then
                Me.tvwChapter.SelectedNode.Parent.Collapse()
                Me.tvwChapter.SelectedNode.NextNode.Expand()
                Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.NextNode
                Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.FirstNode
            Else
                If Me.tvwChapter.SelectedNode.Parent.Parent.NextNode IsNot Nothing Then
                    Me.tvwChapter.SelectedNode.Parent.Collapse()
                    Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.Parent.NextNode
                    NextBook()
                End If
            End If
        Else
            ' For a testament node both tags lead to its own first book's first chapter.
            If CStr(Me.tvwChapter.SelectedNode.Tag) = "OT" Or CStr(Me.tvwChapter.SelectedNode.Tag) = "NT" Then
                If CStr(Me.tvwChapter.SelectedNode.Tag) = "OT" Then
                    Me.tvwChapter.SelectedNode.FirstNode.Expand()
                    Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.FirstNode.FirstNode
                Else
                    Me.tvwChapter.SelectedNode.FirstNode.Expand()
                    Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.FirstNode.FirstNode
                End If
            Else
                If Me.tvwChapter.SelectedNode.NextNode IsNot Nothing Then
                    Me.tvwChapter.SelectedNode.Collapse()
                    Me.tvwChapter.SelectedNode.NextNode.Expand()
                    Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.NextNode.FirstNode
                Else
                    If Me.tvwChapter.SelectedNode.Parent.NextNode IsNot Nothing Then
                        Me.tvwChapter.SelectedNode.Collapse()
                        Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.Parent.NextNode
                        NextBook()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves to the previous chapter. Inside a book, it simply selects the previous leaf. Going
    ''' back from a testament walks the tree up and ends, through "NT", at the last chapter of the
    ''' last book of the previous root, or, through "OT", at the first chapter of the first book.
    ''' </summary>
    Private Sub PreviousChapter()
        If Me.tvwChapter.SelectedNode.GetNodeCount(True) < 1 Then
            If Me.tvwChapter.SelectedNode.PrevNode IsNot Nothing Then
                Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.PrevNode
            Else
                If Me.tvwChapter.SelectedNode.Parent.PrevNode IsNot Nothing Then
                    Me.tvwChapter.SelectedNode.Parent.Collapse()
                    Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.PrevNode.LastNode
                Else
                    If Me.tvwChapter.SelectedNode.Parent.Parent IsNot Nothing Then
                        Me.tvwChapter.SelectedNode.Parent.Collapse()
                        Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.Parent
                        PreviousChapter()
                    End If
                End If
            End If
        Else
            If CStr(Me.tvwChapter.SelectedNode.Tag) = "OT" Or CStr(Me.tvwChapter.SelectedNode.Tag) = "NT" Then
                If CStr(Me.tvwChapter.SelectedNode.Tag) = "OT" Then
                    Me.tvwChapter.SelectedNode.FirstNode.Expand()
                    Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.FirstNode.FirstNode
                Else
                    Me.tvwChapter.SelectedNode.PrevNode.LastNode.Expand()
                    Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.PrevNode.LastNode.LastNode
                End If
            Else
                ' A book node with an earlier sibling opens that book and selects its last
                ' chapter; with none, the code climbs to the testament and calls itself again.
                If Me.tvwChapter.SelectedNode.PrevNode IsNot Nothing Then
                    Me.tvwChapter.SelectedNode.Collapse()
                    Me.tvwChapter.SelectedNode.PrevNode.Expand()
                    Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.PrevNode.LastNode
                Else
                    If Me.tvwChapter.SelectedNode.Parent IsNot Nothing Then
                        Me.tvwChapter.SelectedNode.Collapse()
                        Me.tvwChapter.SelectedNode = Me.tvwChapter.SelectedNode.Parent
                        PreviousChapter()
                    End If
                End If
            End If
        End If
    End Sub
End Class
End Namespace
