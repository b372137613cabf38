' Runs a Bible search dialog. The user picks English or Tamil, a book range, a match mode and an
' optional exclude text, and the form builds an OleDb query over Bible_English or Bible_Tamil,
' lists the matching verses and renders the selected verse with its matches highlighted. Changing
' the language goes through ChangeLanguage, which refills the book combos from the Books table and
' the history combo from garEng or garTam. DoSearch times SearchVerse, which builds the query,
' fills lvwResult, counts chapters and hits through FindCount, and stores the search settings on
' gApp. Accept copies the listed references into gApp.cboResult, and the public Search method runs
' the whole search before the form is shown.
Option Explicit On 

'...:::   I M P O R T S   :::...
Imports System.Data.OleDb
Imports System.Text

Namespace Bible
Public Class frmSearch

    Inherits System.Windows.Forms.Form

    '...:::   E V E N T   H O U S E   K E E P I N G   :::...
    Dim mstrFind As String
    ''' <summary>
    ''' Number of words split from the last search text. SearchVerse resets it, and lblResult shows
    ''' it only for all-words and any-word searches.
    ''' </summary>
    Dim mintWordCount As Integer
    ''' <summary>
    ''' Running total of matches across all listed verses. SearchVerse resets it to zero, and
    ''' FindCount raises it by one for each occurrence it finds.
    ''' </summary>
    Dim mintHitCount As Integer

    ''' <summary>
    ''' Search sets this before the form is shown, so the Load handler skips the font and list setup
    ''' that Search has already done through ChangeLanguage.
    ''' </summary>
    Dim mblnQuick As Boolean

    ''' <summary>
    ''' Text put into cboFind on a normal load. It is ignored when empty and on the quick path from
    ''' Search.
    ''' </summary>
    Public mstrSearch_Text As String

    '...:::   S E A R C H   :::...
    Public Sub Search(ByVal strSearch As String, ByVal intWhere As Integer)
        ' Search fills and runs the form before Show, so the later Load finds mblnQuick set and
        ' leaves the lists as they are.
        mblnQuick = True

        Select Case gBible

            Case gcintEnglish
                chkLanguage.Checked = False
                chkLanguage.Text = "English"

            Case gcintTamil
                chkLanguage.Checked = True
                chkLanguage.Text = "Tamil"

            ' In compare mode the language follows the font at the main window's selection.
            ' SelectionFont is Nothing when the selection mixes fonts, and that case falls to
            ' English.
            Case gcintCompare
                If gApp.rtfChapter.SelectionFont IsNot Nothing AndAlso gApp.rtfChapter.SelectionFont.Name = "Tamil Bible" Then
                    chkLanguage.Checked = True
                    chkLanguage.Text = "Tamil"
                Else
                    chkLanguage.Checked = False
                    chkLanguage.Text = "English"
                End If

                chkLanguage.Enabled = True

        End Select

        ' Setting Checked above raises CheckedChanged only when the value actually changes, so
        ' ChangeLanguage is called directly to make sure the fonts and lists match. It clears
        ' cboFind, which is why the search text is set after this call.
        ChangeLanguage()

        cboFind.Text = strSearch
        ' This runs after ChangeLanguage because FillCombo checks rbWholeBible, and this call then
        ' overrides it: 1 is the whole Bible, 2 the Old Testament, 3 the New Testament and 4 a
        ' specified range.
        SearchBible(intWhere)
        ' For 4 the range is the current book only. With gApp.mbytBook at 43, both combos get
        ' index 42, so the query reads BETWEEN 43 AND 43.
        If intWhere = 4 Then
            cboBookFrom.SelectedIndex = gApp.mbytBook - 1
            cboBookTo.SelectedIndex = gApp.mbytBook - 1
        End If

        ' The search runs before Show, so the form opens with its results already listed.
        DoSearch()
        Me.Show()
    End Sub

    '...:::   E V E N T   H O U S E   K E E P I N G   :::...
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fntSearch As Font

        ' gblnSearch stays True from load until the Closing handler clears it.
        gblnSearch = True

        If mblnQuick = False Then

            Select Case gBible

                Case gcintEnglish
                    fntSearch = New Font("Georgia", 11.25, FontStyle.Regular)
                    chkLanguage.Text = "English"
                    gApp.mblnLang = True

                Case gcintTamil
                    fntSearch = New Font("Tamil Bible", 12.5, FontStyle.Regular)
                    chkLanguage.Text = "Tamil"
                    gApp.mblnLang = False

                ' Compare mode opens in Tamil here, and it is the only case in this handler that
                ' enables the language box.
                Case gcintCompare
                    fntSearch = New Font("Tamil Bible", 12.5, FontStyle.Regular)
                    chkLanguage.Text = "Tamil"
                    chkLanguage.Enabled = True
                    gApp.mblnLang = False

            End Select

            ' Load uses 11.25 and 12.5 point fonts, while ChangeLanguage later uses 9.25 and
            ' 11.25.
            cboFind.Font = fntSearch
            cboBookFrom.Font = fntSearch
            cboBookTo.Font = fntSearch
            cboBook.Font = fntSearch
            lvwResult.Font = fntSearch
            rtfVerse.Font = fntSearch
            tbExclude.Font = fntSearch
            gApp.cboResult.Font = fntSearch

            FillCombo()
            FillFind()

            If mstrSearch_Text <> "" Then
                cboFind.Text = mstrSearch_Text
            End If
        End If
    End Sub
    Private Sub frmSearch_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        gblnSearch = False
    End Sub
    Private Sub rbAllWords_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAllWords.CheckedChanged
        cbPartial.Enabled = True
    End Sub
    Private Sub rbAnyWord_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAnyWord.CheckedChanged
        cbPartial.Enabled = True
    End Sub
    Private Sub rbPhrase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPhrase.CheckedChanged
        ' Phrase search does not use partial matching, so the box is cleared and disabled.
        ' Choosing either word mode enables it again.
        cbPartial.Checked = False
        cbPartial.Enabled = False
    End Sub
    Private Sub chkLanguage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLanguage.CheckedChanged
        ChangeLanguage()
    End Sub
    Private Sub rbWholeBible_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbWholeBible.CheckedChanged

        If rbWholeBible.Checked Then

            cboBookFrom.Enabled = False
            cboBookTo.Enabled = False

            ' The fixed indexes assume 66 books in ID order. The whole Bible is items 0 to 65,
            ' which SearchVerse turns into BookID 1 to 66. The Count check skips this while the
            ' combos are empty.
            If cboBookFrom.Items.Count > 0 Then
                cboBookFrom.SelectedItem = cboBookFrom.Items(0)
                cboBookTo.SelectedItem = cboBookTo.Items(65)
            End If
        End If

    End Sub
    Private Sub rbOldTestament_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOldTestament.CheckedChanged
        If Me.rbOldTestament.Checked Then
            cboBookFrom.Enabled = False
            cboBookTo.Enabled = False

            If cboBookFrom.Items.Count > 0 Then
                cboBookFrom.SelectedItem = cboBookFrom.Items(0)
                ' The Old Testament is items 0 to 38, which becomes BookID 1 to 39.
                cboBookTo.SelectedItem = cboBookTo.Items(38)
            End If

        End If

    End Sub
    Private Sub rbNewTestament_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNewTestament.CheckedChanged
        If Me.rbNewTestament.Checked Then
            cboBookFrom.Enabled = False
            cboBookTo.Enabled = False

            If cboBookFrom.Items.Count > 0 Then
                ' The New Testament is items 39 to 65, which becomes BookID 40 to 66.
                cboBookFrom.SelectedItem = cboBookFrom.Items(39)
                cboBookTo.SelectedItem = cboBookTo.Items(65)
            End If

        End If
    End Sub
    Private Sub rbSpecified_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSpecified.CheckedChanged
        If Me.rbSpecified.Checked Then
            ' Only the specified option lets the user pick the range. The other three lock both
            ' combos.
            cboBookFrom.Enabled = True
            cboBookTo.Enabled = True
        End If
    End Sub
    Private Sub cboFind_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFind.TextChanged
        ' Search stays disabled while the box is empty, and DoSearch still rejects text made only
        ' of spaces.
        If cboFind.Text <> "" Then
            Me.btnSearch.Enabled = True
            cboFind.Refresh()
        Else
            Me.btnSearch.Enabled = False
        End If
    End Sub
    Private Sub tbExclude_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbExclude.TextChanged
        Me.tbExclude.Refresh()
    End Sub
    Private Sub cboBookFrom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBookFrom.SelectedIndexChanged
        ' This handler and the next keep From at or before To. Picking a From after To moves To up
        ' to it, and the reverse moves From down. The change raises the other handler, which then
        ' finds nothing to do.
        If cboBookFrom.SelectedIndex > cboBookTo.SelectedIndex Then
            cboBookTo.SelectedIndex = cboBookFrom.SelectedIndex
        End If
    End Sub
    Private Sub cboBookTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBookTo.SelectedIndexChanged
        If cboBookTo.SelectedIndex < cboBookFrom.SelectedIndex Then
            cboBookFrom.SelectedIndex = cboBookTo.SelectedIndex
        End If
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        DoSearch()
    End Sub
    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        Dim intStart As Integer
        Dim intBook As Integer
        Dim strBook As String
        Dim strText As String

        ' Accept does nothing when the list is empty, so gApp.cboResult keeps its earlier results.
        If Me.lvwResult.Items.Count > 0 Then

            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            gApp.cboResult.BeginUpdate()
            gApp.cboResult.Items.Clear()

            ' In compare mode with English results, SetBookNames("E") runs before the loop reads
            ' gstrBooksNameShort, and SetBookNames("T") runs after it.
            If gBible = gcintCompare Then
                If Me.chkLanguage.Text = "English" Then
                    SetBookNames("E")
                End If
            End If

            For intStart = 0 To Me.lvwResult.Items.Count - 1
                ' Subitem 2 holds the BookId, so book 43 reads gstrBooksNameShort(42). Chapter and
                ' verse are taken from the listed reference after its first hyphen, so "Jn-3:16"
                ' gives "3:16".
                intBook = CInt(Me.lvwResult.Items(intStart).SubItems.Item(2).Text) - 1
                strBook = gstrBooksNameShort(intBook)
                strText = Me.lvwResult.Items(intStart).Text.Substring(Me.lvwResult.Items(intStart).Text.IndexOf("-") + 1)
                gApp.cboResult.Items.Add(strBook & "-" & strText)
            Next

            If gBible = gcintCompare Then
                If Me.chkLanguage.Text = "English" Then
                    SetBookNames("T")
                End If
            End If

            gApp.cboResult.EndUpdate()
            ' The first result is selected in the main window, and its result button is enabled
            ' before the dialog closes.
            If gApp.cboResult.Items.Count > 0 Then
                gApp.cboResult.SelectedIndex = 0
            End If

            gApp.btnSearchResult.Enabled = True

            Me.Cursor = Cursors.Default

            Me.Close()
        End If
    End Sub
    Private Sub lvwResult_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwResult.SelectedIndexChanged
        If Me.lvwResult.SelectedItems.Count > 0 Then
            Dim strRTF As String
            Dim strFind As New StringBuilder

            Dim strFont As String
            Dim strNumberColor As String
            Dim strForeColor As String
            Dim bytSize As Byte

            ' chkLanguage.Text decides the RTF font and colours, so the verse renders in the
            ' language the list was searched in.
            If Me.chkLanguage.Text = "Tamil" Then                    '   Tamil
                strFont = "{\f0\fnil\fprq2\fcharset0 Tamil Bible;}"
                strNumberColor = GetRTFColor(gTamilNumberColor)
                strForeColor = GetRTFColor(gTamilForeColor)
                ' RTF \fs counts half points, so 25 gives 12.5 pt Tamil and 22 gives 11 pt
                ' English.
                bytSize = 25
            Else                                    '   English
                strFont = "{\f0\froman\fprq2\fcharset0 Georgia;}"
                strNumberColor = GetRTFColor(gEnglishNumberColor)
                strForeColor = GetRTFColor(gEnglishForeColor)
                bytSize = 22
            End If

            strRTF = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033\deflangfe1033{\fonttbl"
            strRTF = strRTF & strFont
            ' Colours are picked by their place in the table. \cf1 colours the reference, \cf2 the
            ' verse text, and \cf3 with \highlight4 the matched words.
            strRTF = strRTF & "}{\colortbl;" & strNumberColor & strForeColor & "\red27\green27\blue27;\red245\green250\blue55;}" _
                    & "\viewkind4\uc1\pard\li100\adjustright\sb50\sl230\fs" & bytSize & "\cf1\f0 " & FixStr(lvwResult.SelectedItems(0).Text) & " \cf2\f0"

            ' Subitem 1 holds the verse text. The highlight replacements below work on this
            ' builder only, after the header is built.
            strFind.Append(FixStr(lvwResult.SelectedItems(0).SubItems(1).Text))
            Dim strMarkStart As String
            Dim strText As String
            Dim strMarkEnd As String
            Dim strFindText() As String


            '   H i g h l i g h t   W o r d
            strMarkStart = Chr(171)
            ' Matches are first wrapped in two marker characters and only turned into RTF codes at
            ' the end. This keeps later Replace calls from matching inside control words that were
            ' already inserted.
            strMarkEnd = Chr(187)
            ' mstrFind is the text of the last search, so the marks follow the search that filled
            ' the list, not what is typed now. Splitting on one space leaves empty entries for
            ' double spaces, which the loop skips.
            strFindText = Split(mstrFind, " ")

            ' This uses the search type saved by SearchVerse. Types 1 and 2 mark each word on its
            ' own, and type 3 marks the whole phrase.
            Select Case gApp.mbytSearchType
                Case 1, 2
                    For bytIndex As Byte = 0 To UBound(strFindText)
                        strText = strFindText(bytIndex)
                        If strText <> "" Then
                            strFind.Replace(strText, strMarkStart & FixStr(strText) & strMarkEnd)
                            ' StringBuilder.Replace is case-sensitive, so English also tries the
                            ' upper, lower and proper case forms of each word. Tamil is tried only
                            ' as typed.
                            If Me.chkLanguage.Text = "English" Then
                                strText = UCase(strFindText(bytIndex))
                                strFind.Replace(strText, strMarkStart & FixStr(strText) & strMarkEnd)
                                strText = LCase(strFindText(bytIndex))
                                strFind.Replace(strText, strMarkStart & FixStr(strText) & strMarkEnd)
                                strText = StrConv(strFindText(bytIndex), VbStrConv.ProperCase)
                                strFind.Replace(strText, strMarkStart & FixStr(strText) & strMarkEnd)
                            End If
                        End If
                    Next

                Case 3
                    strText = mstrFind
                    If strText <> "" Then
                        strFind.Replace(strText, strMarkStart & FixStr(strText) & strMarkEnd)
                        If Me.chkLanguage.Text = "English" Then
                            strText = UCase(strText)
                            strFind.Replace(strText, strMarkStart & FixStr(strText) & strMarkEnd)
                            strText = LCase(strText)
                            strFind.Replace(strText, strMarkStart & FixStr(strText) & strMarkEnd)
                            strText = StrConv(strText, VbStrConv.ProperCase)
                            strFind.Replace(strText, strMarkStart & FixStr(strText) & strMarkEnd)
                        End If
                    End If

            End Select

            ' The markers become a yellow highlight with bold dark text, and the closing marker
            ' returns to \cf2 plain text.
            strFind.Replace(strMarkStart, "\highlight4\b\cf3")
            strFind.Replace(strMarkEnd, "\highlight0\b0\cf2 ")

            ' Ends the paragraph and closes the RTF group opened by \rtf1.
            strFind.Append("\par\pard\cf0\f0\par}")

            ' The box is emptied before the new RTF is loaded, and the generated document then
            ' replaces its whole content.
            rtfVerse.Text = ""
            rtfVerse.Rtf = strRTF & strFind.ToString

        End If
    End Sub

    'lvwResult_DoubleClick
    Private Sub lvwResult_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwResult.DoubleClick
        ' A double click opens the verse in the main window, passing the reference text, such as
        ' "Jn-3:16", to gApp.ShowVerse.
        If Me.lvwResult.Items.Count > 0 Then
            gApp.ShowVerse(Me.lvwResult.SelectedItems(0).Text)
        End If
    End Sub

    '...:::   U S E R   D E F I N E D   :::...
    Private Sub ChangeLanguage()
        Dim fntSearch As Font

        ' chkLanguage.Text, set here, is the language flag that the rest of the form reads.
        ' gApp.mblnLang is True for English and False for Tamil.
        If chkLanguage.Checked Then                 '   Tamil
            fntSearch = New Font("Tamil Bible", 11.25, FontStyle.Regular)
            chkLanguage.Text = "Tamil"
            gApp.mblnLang = False
        Else
            fntSearch = New Font("Georgia", 9.25, FontStyle.Regular)
            chkLanguage.Text = "English"
            gApp.mblnLang = True
        End If

        ' Everything tied to the old language is cleared, including the results and the search
        ' text, because book names, fonts and history differ by language.
        cboBookFrom.Items.Clear()
        cboBookTo.Items.Clear()
        cboBook.Items.Clear()
        lvwResult.Items.Clear()
        rtfVerse.Text = ""
        cboFind.Text = ""
        lblResult.Text = "...::: Praise the LORD for ever and ever ... :::.."

        cboFind.Font = fntSearch
        cboBookFrom.Font = fntSearch
        cboBookTo.Font = fntSearch
        cboBook.Font = fntSearch
        tbExclude.Font = fntSearch
        lvwResult.Font = fntSearch
        rtfVerse.Font = fntSearch
        gApp.cboResult.Font = fntSearch

        FillCombo()
        FillFind()
    End Sub
    Private Sub FillCombo()
        Dim objOleDBConn As OleDbConnection
        Dim objOleDBDR As OleDbDataReader
        Dim objOleDBComm As New OleDbCommand

        Me.Cursor = Cursors.WaitCursor

        cboBookFrom.Items.Clear()
        cboBookTo.Items.Clear()
        cboBook.Items.Clear()

        ' The connection opened here is handed back through CloseConnection once the reader is
        ' done.
        objOleDBConn = StartConnection("B")
        With objOleDBComm
            .CommandType = CommandType.Text
            .CommandText = "SELECT * FROM Books ORDER BY ID"
            .Connection = objOleDBConn
        End With
        ' The command is disposed right after ExecuteReader. The reader keeps reading over the
        ' connection, which stays open until CloseConnection below.
        objOleDBDR = objOleDBComm.ExecuteReader()
        objOleDBComm.Dispose()

        cboBookFrom.BeginUpdate()
        cboBookTo.BeginUpdate()
        cboBook.BeginUpdate()

        Do While objOleDBDR.Read()
            ' Full names go to the range combos. Short names go to cboBook, whose index
            ' SearchVerse uses to build each verse reference.
            If chkLanguage.Text = "English" Then             '       E N G L I S H
                cboBookFrom.Items.Add(objOleDBDR("EName").ToString)
                cboBookTo.Items.Add(objOleDBDR("EName").ToString)
                cboBook.Items.Add(objOleDBDR("ESName").ToString)

            Else                            '           T A M I L
                cboBookFrom.Items.Add(objOleDBDR("TName").ToString)
                cboBookTo.Items.Add(objOleDBDR("TName").ToString)
                cboBook.Items.Add(objOleDBDR("TSName").ToString)

            End If
        Loop

        ' Items(0) needs at least one row in Books. The default range runs from the first book to
        ' the last.
        cboBookFrom.SelectedItem = cboBookFrom.Items(0)
        cboBookTo.SelectedItem = cboBookTo.Items(cboBookTo.Items.Count - 1)
        cboBook.SelectedIndex = 0

        cboBookFrom.EndUpdate()
        cboBookTo.EndUpdate()
        cboBook.EndUpdate()

        objOleDBDR.Close()
        objOleDBDR = Nothing
        CloseConnection(objOleDBConn)

        ' A fresh list always starts as a whole-Bible search.
        Me.rbWholeBible.Checked = True

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub DoSearch()
        Dim timStart As TimeSpan
        Dim timEnd As TimeSpan
        Dim timResult As TimeSpan

        ' A search text of spaces only holds no word to look for.
        If Trim(cboFind.Text) = "" Then Exit Sub

        timStart = Now.TimeOfDay

        gApp.Status(True)
        Application.DoEvents()

        Try
            SearchVerse()
        Finally
            ' SearchVerse enables the form again once the results are read, or here if it fails.
            Me.Enabled = True
        End Try

        timEnd = Now.TimeOfDay
        timResult = timEnd.Subtract(timStart)
        ' Only the Seconds and Milliseconds parts are used, so 1 s and 234 ms shows as "1.234".
        Me.Text = "::: Search :::              ...:::( took " & Format(timResult.Seconds + (timResult.Milliseconds / 1000), "###0.000") & " seconds. ):::..."

        gApp.Status(False)
    End Sub
    Private Sub SearchBible(ByVal intType As Integer)
        Select Case intType
            Case 1
                Me.rbWholeBible.Checked = True
            Case 2
                Me.rbOldTestament.Checked = True
            Case 3
                Me.rbNewTestament.Checked = True
            Case 4
                Me.rbSpecified.Checked = True
        End Select
    End Sub
    Private Sub SearchVerse()
        Dim strFind As String
        Dim strSql As String
        Dim strExclude As String = ""
        Dim intChapterCount As Integer
        Dim intVerseCount As Integer

        Dim astrWordText() As String
        Dim strFindText As String
        Dim bytIndex As Byte

        Dim objOleDBConn As OleDbConnection
        Dim objOleDBDR As OleDbDataReader
        Dim objOleDBComm As OleDbCommand

        Dim strText As String
        Dim lviVerseItem As ListViewItem

        Dim intCount As Integer

        Me.Cursor = Cursors.WaitCursor
        ' The form takes no clicks until the results are read, so Search, the language and
        ' closing wait for them.
        Me.Enabled = False
        lblResult.Text = "Please wait, Searching ..."
        Application.DoEvents()

        '   I N T I T A L I Z E
        intChapterCount = 0
        intVerseCount = 0
        mintWordCount = 0
        ' The counters start at zero for every search. The search type set below is kept on gApp,
        ' so the highlighter and FindCount, which run later, use the mode of this search. If no
        ' button is checked, the previous type stays.
        mintHitCount = 0

        '   S E T    S E A R C H   T Y P E
        If rbAllWords.Checked = True Then
            gApp.mbytSearchType = 1
        End If
        If rbAnyWord.Checked = True Then
            gApp.mbytSearchType = 2
        End If
        If rbPhrase.Checked = True Then
            gApp.mbytSearchType = 3
        End If

        '   F I L T E R    S E A R C H   S T R I N G 
        strFindText = cboFind.Text
        If tbExclude.Text <> "" Then
            ' The search string stays as typed; the query drops every verse that holds the
            ' exclude text, which it takes as its one parameter.
            strExclude = " AND NOT Scripture LIKE ?"
        End If

        '   S E T   U P   S E A R C H   S T R I N G S
        astrWordText = strFindText.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)

        ' Double or trailing spaces leave no empty words: "Jesus  Christ" gives 2.
        mintWordCount = UBound(astrWordText) + 1
        ' Combo index 0 is BookID 1, hence the +1, so the New Testament gives BETWEEN 40 AND 66.
        ' The word tests sit inside the parenthesis opened here and closed before ORDER BY, which
        ' keeps the ORs of any-word mode inside the book range.
        If chkLanguage.Text = "English" Then            ' English
            strSql = "SELECT * FROM Bible_English WHERE BookID BETWEEN " & _
                     cboBookFrom.SelectedIndex + 1 & " AND " & cboBookTo.SelectedIndex + 1 & strExclude & " AND ("
        Else                                            '   Tamil
            strSql = "SELECT * FROM Bible_Tamil WHERE BookID BETWEEN " & _
                    cboBookFrom.SelectedIndex + 1 & " AND " & cboBookTo.SelectedIndex + 1 & strExclude & " AND ("
        End If

        '...:::   E V A L U A T E    S E A R C H    T Y P E   :::...

        Select Case gApp.mbytSearchType

            Case 1      '   Find all words

                ' Without partial matching, each pattern has a space after the leading %, so a
                ' word must follow a space. '% love%' finds " loved" but not "glove", while
                ' partial '%love%' finds both.
                If cbPartial.Checked Then

                    For bytIndex = 0 To UBound(astrWordText)
                        strFind = "'%" & Pattern(astrWordText(bytIndex)) & "%'"

                        If bytIndex = 0 Then
                            strSql = strSql & " Scripture LIKE " & strFind
                        Else
                            strSql = strSql & " AND Scripture LIKE " & strFind
                        End If
                    Next
                Else
                    For bytIndex = 0 To UBound(astrWordText)
                        strFind = "'% " & Pattern(astrWordText(bytIndex)) & "%'"

                        If bytIndex = 0 Then
                            strSql = strSql & " Scripture LIKE " & strFind
                        Else
                            strSql = strSql & " AND Scripture LIKE " & strFind
                        End If
                    Next
                End If
                strSql = strSql & ") ORDER BY ID"

            ' Any-word joins the same LIKE tests with OR, so one matching word is enough for a
            ' verse.
            Case 2      '   Find any words
                If cbPartial.Checked Then

                    For bytIndex = 0 To UBound(astrWordText)
                        strFind = "'%" & Pattern(astrWordText(bytIndex)) & "%'"

                        If bytIndex = 0 Then
                            strSql = strSql & " Scripture LIKE " & strFind
                        Else
                            strSql = strSql & " OR Scripture LIKE " & strFind
                        End If
                    Next
                Else
                    For bytIndex = 0 To UBound(astrWordText)
                        strFind = "'% " & Pattern(astrWordText(bytIndex)) & "%'"

                        If bytIndex = 0 Then
                            strSql = strSql & " Scripture LIKE " & strFind
                        Else
                            strSql = strSql & " OR Scripture LIKE " & strFind
                        End If
                    Next
                End If

                strSql = strSql & ") ORDER BY ID"

            Case 3      '   Find phrase
                ' Phrase search never reads cbPartial. It uses the whole search string with the
                ' same leading-space rule.
                strFind = " Scripture LIKE '% " & Pattern(strFindText) & "%') ORDER BY ID"
                strSql = strSql & strFind

        End Select

        '...:::   E X E C U T I O N   :::...
        Application.DoEvents()
        objOleDBConn = StartConnection("B")
        objOleDBComm = New OleDbCommand
        With objOleDBComm
            .CommandType = CommandType.Text
            .CommandText = strSql
            .Connection = objOleDBConn
            ' OleDb matches ? placeholders by position, not by name, and the query holds exactly
            ' one when strExclude is set. The % on both sides drops any verse that holds the
            ' exclude text anywhere.
            If strExclude <> "" Then .Parameters.AddWithValue("Exclude", "%" & tbExclude.Text & "%")
        End With
        objOleDBDR = objOleDBComm.ExecuteReader()
        objOleDBComm.Dispose()

        Application.DoEvents()

        intVerseCount = 0
        ' mstrFind and gApp.mstrSearch both get the text as typed; the highlighter splits
        ' mstrFind.
        mstrFind = Me.cboFind.Text
        gApp.mstrSearch = strFindText
        ' The partial flag and the 1-based book range are stored on gApp next to the search text,
        ' for use outside this form.
        gApp.mblnPartial = cbPartial.Checked
        gApp.mintBookFrom = cboBookFrom.SelectedIndex + 1
        gApp.mintBookTo = cboBookTo.SelectedIndex + 1

        lvwResult.Items.Clear()

        intCount = 0

        lvwResult.BeginUpdate()
        ' DoEvents inside the loop keeps the window painting while large result sets are read. The
        ' disabled form takes no input meanwhile.
        Do While objOleDBDR.Read()
            Application.DoEvents()

            ' cboBook holds short names in ID order, so BookId 43, chapter 3, verse 16 is listed
            ' as that book's short name followed by "-3:16".
            strText = CStr(cboBook.Items(CInt(objOleDBDR("BookId")) - 1)) & "-" & _
                   objOleDBDR("Chapter").ToString & ":" & objOleDBDR("Verse").ToString

            lviVerseItem = New ListViewItem
            lviVerseItem.Text = strText
            ' Tag keeps the row Id. Subitems 1 and 2 hold the verse text and BookId, which the
            ' render and Accept code read by position.
            lviVerseItem.Tag = objOleDBDR("Id")
            lviVerseItem.SubItems.Add(objOleDBDR("Scripture").ToString)
            lviVerseItem.SubItems.Add(objOleDBDR("BookId").ToString)

            lvwResult.Items.Add(lviVerseItem)

            ' Counts changes of book and chapter between consecutive rows in ID order.
            If CInt(objOleDBDR("BookId")) * 1000 + CInt(objOleDBDR("Chapter")) <> intCount Then
                intChapterCount = intChapterCount + 1
                ' The key is BookId*1000+Chapter, so book 43 chapter 3 gives 43003. Chapters below
                ' 1000 never produce the same key for two books.
                intCount = CInt(objOleDBDR("BookId")) * 1000 + CInt(objOleDBDR("Chapter"))
            End If

            ' Hits are counted against the split words, not against the SQL patterns, so the count
            ' follows FindCount's own matching rules.
            Call FindCount(objOleDBDR("Scripture").ToString, astrWordText)

            Application.DoEvents()
            intVerseCount = intVerseCount + 1
        Loop
        lvwResult.EndUpdate()

        objOleDBDR.Close()
        objOleDBDR = Nothing
        CloseConnection(objOleDBConn)
        Me.Enabled = True

        ' The phrase label leaves out the word count, since a phrase is counted as one unit.
        If rbPhrase.Checked Then
            lblResult.Text = "From " & intChapterCount & " Chapter(s), " & _
                         intVerseCount & " verses found. " & _
                         mintHitCount & " Hits."
        Else
            lblResult.Text = "From " & intChapterCount & " Chapter(s), " & _
                         intVerseCount & " verses found. " & _
                         mintWordCount & " word(s). " & _
                         mintHitCount & " Hits."
        End If

        ' Selecting the first item raises SelectedIndexChanged, which renders that verse. The
        ' search text joins the history only when the search found something.
        If lvwResult.Items.Count > 0 Then
            lvwResult.Items(0).Selected = True
            lvwResult.Focus()

            btnAccept.Enabled = True
            AddFind()
        Else
            rtfVerse.Text = ""

            btnAccept.Enabled = False
        End If

        Me.Cursor = Cursors.Default
    End Sub

    'FindCount
    Private Sub FindCount(ByVal strScripture As String, ByVal strText() As String)
        ' Adds to mintHitCount every occurrence in one verse, ignoring case through
        ' CompareMethod.Text. Each search restarts one character after the last hit, so
        ' overlapping matches count, and "aa" in "aaa" gives 2.
        Dim strFind As String
        Dim bytIndex As Byte
        Dim intPos As Integer

        ' For a phrase search the pattern is the words joined again with single spaces, so "my
        ' God" is counted as "my God".
        strFind = Join(strText, " ")

        Select Case gApp.mbytSearchType
            Case 1, 2
                ' Each word is counted on its own anywhere in the verse, including inside longer
                ' words, whatever the partial setting was.
                For bytIndex = 0 To UBound(strText)
                    If strText(bytIndex) <> "" Then
                        intPos = 0
                        Do
                            strFind = strText(bytIndex)
                            intPos = InStr(intPos + 1, strScripture, strFind, CompareMethod.Text)
                            If intPos > 0 Then
                                mintHitCount = mintHitCount + 1
                            Else
                                Exit Do
                            End If
                        Loop
                    End If
                Next

            Case 3
                intPos = 0
                Do
                    intPos = InStr(intPos + 1, strScripture, strFind, CompareMethod.Text)
                    If intPos > 0 Then
                        mintHitCount = mintHitCount + 1
                    Else
                        Exit Do
                    End If
                Loop

        End Select
    End Sub

    'FillFind
    Private Sub FillFind()
        Dim intIndex As Integer

        ' The history list is sorted in place before it is copied, so cboFind shows past searches
        ' in alphabetical order for the current language.
        cboFind.Items.Clear()

        If chkLanguage.Text = "English" Then
            If garEng.Count > 0 Then
                garEng.Sort()
                For intIndex = 0 To garEng.Count - 1
                    cboFind.Items.Add(garEng.Item(intIndex))
                Next
            End If
        Else
            If garTam.Count > 0 Then
                garTam.Sort()
                For intIndex = 0 To garTam.Count - 1
                    cboFind.Items.Add(garTam.Item(intIndex))
                Next
            End If
        End If

    End Sub

    'AddFind
    Private Sub AddFind()

        ' The text goes into both the global history and the open combo only when IndexOf does not
        ' find it, so a repeated search adds no duplicate. The new combo item sits at the end
        ' until the next FillFind sorts it.
        If chkLanguage.Text = "English" Then
            If garEng.IndexOf(cboFind.Text) = -1 Then
                garEng.Add(cboFind.Text)
                cboFind.Items.Add(cboFind.Text)
            End If
        Else
            If garTam.IndexOf(cboFind.Text) = -1 Then
                garTam.Add(cboFind.Text)
                cboFind.Items.Add(cboFind.Text)
            End If
        End If
    End Sub
    
    Private Sub rtfVerse_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtfVerse.TextChanged

    End Sub
End Class
End Namespace
