' Lets the user browse, create, modify and delete named verse lists held in the VL_List and
' VL_Verse tables, and finally renders the chosen list into gApp.rtfChapter. On load and after
' every save or delete, SetData rebuilds the form: book names go into cbBook, and list names go
' into cbVerseLists with their L_IDs kept in mList at the same indexes. Choosing a list runs
' ShowList and then LoadVerses, which store the list's ID in tbTitle.Tag. btnAdd toggles between
' "Add" and "Update", and that caption is the edit-mode flag that the plus, minus, up, down and
' order buttons all check. The OK button runs ShowVerseLists and then ShowListVerses before
' closing.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports RTBExVB
Imports System.Drawing
Imports System.Windows.Forms

Namespace Bible
Public Class frmVerseList
    ''' <summary>
    ''' Either "E" or "T". It picks the Bible table, the Books name column, the fonts and the L_Lang
    ''' value used to filter and save lists.
    ''' </summary>
    Dim mstrLang As String = "E"  'Default English
    ''' <summary>
    ''' Either "ADD" or "MOD", set by btnAdd or btnEdit. It is read when Update is pressed and again
    ''' in AddVerseList's success message.
    ''' </summary>
    Dim mstrMode As String
    ''' <summary>
    ''' Holds L_ID strings in the same order as cbVerseLists.Items, so the combo's SelectedIndex
    ''' also indexes this list. LoadVerseList always fills both together.
    ''' </summary>
    Dim mList As New ArrayList

    ''' <summary>
    ''' gblnVerseList is raised here and lowered in the Closed handler, so it stays true for exactly
    ''' as long as this form is open.
    ''' </summary>
    Private Sub frmVerseList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set the global flag
        gblnVerseList = True

        rtbVerse.SelectionIndent = 15
        rtbVerse.SelectionHangingIndent = -10

        ' In compare mode the language checkbox stays enabled so the user can switch between
        ' languages. The single-language modes lock it to their language.
        Select Case gBible
            Case gcintEnglish
                chkLanguage.Text = "English"
                mstrLang = "E"
                chkLanguage.Enabled = False
            Case gcintTamil
                chkLanguage.Text = "Tamil"
                mstrLang = "T"
                chkLanguage.Enabled = False
            Case gcintCompare
                chkLanguage.Text = "English"
                mstrLang = "E"
        End Select

        'Load the verse lists
        SetData()
    End Sub

    Private Sub frmVerseList_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        'Reset the global flag
        gblnVerseList = False
    End Sub

    Private Sub tbTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTitle.TextChanged
        tbTitle.Refresh()
    End Sub

    ''' <summary>
    ''' Checked means English and unchecked means Tamil. Everything is reloaded because the book
    ''' names, fonts and list filter all depend on mstrLang.
    ''' </summary>
    Private Sub chkLanguage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLanguage.CheckedChanged
        If chkLanguage.Checked Then
            mstrLang = "E"
            chkLanguage.Text = "English"
        Else
            mstrLang = "T"
            chkLanguage.Text = "Tamil"
        End If
        SetData()
    End Sub

    ''' <summary>
    ''' The index is -1 whenever the items are cleared, and the guard keeps ShowList from indexing
    ''' mList with -1. LoadVerseList setting the index to 0 also lands here.
    ''' </summary>
    Private Sub cbVerseLists_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVerseLists.SelectedIndexChanged
        If cbVerseLists.SelectedIndex > -1 Then ShowList()
    End Sub

    ''' <summary>
    ''' Renders the list whose ID is in tbTitle.Tag into the main window before the form closes.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ShowVerseList()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The first press enters edit mode and the second press (caption "Update") saves.
        ' Navigation, delete and OK stay disabled in between, so nothing can switch lists
        ' mid-edit.
        If btnAdd.Text = "Add" Then
            btnAdd.Text = "Update"
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            chkLanguage.Enabled = False
            cbVerseLists.Enabled = False
            rtbNotes.Text = ""
            cbVerseLists.Items.Clear()
            lvVerse.Items.Clear()
            rtbVerse.Text = ""
            btnOk.Enabled = False

            rtbNotes.ReadOnly = False
            rtbNotes.ForeColor = SystemColors.WindowText
            tbTitle.ReadOnly = False
            tbTitle.ForeColor = SystemColors.WindowText
            tbTitle.Text = ""
            ' A new list has no L_ID yet. A placeholder of 3 clears the "> 2" check used by the
            ' plus, minus, up, down and order buttons, so verses can be added.
            tbTitle.Tag = 3
            tbTitle.Focus()
            mstrMode = "ADD"
        Else
            ' Nothing is saved unless the list has a title and at least one verse. Either way
            ' SetData reloads from the database, so an incomplete edit is simply dropped.
            If tbTitle.Text <> "" And lvVerse.Items.Count > 0 Then
                If mstrMode = "ADD" Then
                    AddVerseList()
                Else
                    EditVerseList()
                End If
            End If
            ' The reload reselects the first list in cbVerseLists, not necessarily the one just
            ' saved.
            SetData()
            btnAdd.Text = "Add"
            btnEdit.Enabled = True
            btnDelete.Enabled = True
            ' Only compare mode re-enables the checkbox, matching what the Load handler allows.
            If gBible = gcintCompare Then chkLanguage.Enabled = True
            cbVerseLists.Enabled = True
            btnOk.Enabled = True
            tbTitle.ReadOnly = True
            tbTitle.ForeColor = Color.Gray
            rtbNotes.ReadOnly = True
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Only lists whose L_ID is above 2 can be modified. Unlike Add, the current verses and
        ' notes are kept as the starting point of the edit.
        If Val(tbTitle.Tag) > 2 Then
            btnAdd.Text = "Update"
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            chkLanguage.Enabled = False
            cbVerseLists.Enabled = False
            cbVerseLists.Items.Clear()
            btnOk.Enabled = False

            rtbNotes.ReadOnly = False
            rtbNotes.ForeColor = SystemColors.WindowText
            tbTitle.ReadOnly = False
            tbTitle.ForeColor = SystemColors.WindowText
            tbTitle.Focus()
            mstrMode = "MOD"
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Uses the same ID threshold as Edit, so lists with L_ID 1 or 2 cannot be deleted from
        ' this form.
        If Val(tbTitle.Tag) > 2 Then DeleteVerseList()
    End Sub

    Private Sub btnPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus.Click
        If btnAdd.Text = "Update" Then
            Dim intVerseId As Integer
            If Val(tbTitle.Tag) > 2 Then
                Dim objVerse As New frmVerse
                ' The picker is placed at the screen position of btnPlus's bottom-right corner and
                ' is given the current language.
                objVerse.GetVerse(Me, intVerseId, Me.PointToScreen(New Point(btnPlus.Location.X + btnPlus.Width, btnPlus.Location.Y + btnPlus.Height)), mstrLang)
                objVerse.Dispose()
                objVerse = Nothing
                ' An intVerseId of 0 means no verse was picked, and nothing is added.
                If intVerseId > 0 Then AddVerse(intVerseId)
            End If
        End If
        lvVerse.Focus()
    End Sub

    Private Sub btnMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinus.Click
        If btnAdd.Text = "Update" Then
            If Val(tbTitle.Tag) > 2 Then
                If lvVerse.Items.Count > 0 Then
                    If lvVerse.SelectedItems.Count > 0 Then
                        ' Only the first selected row is removed. The preview box is cleared
                        ' because it may still be showing that verse.
                        lvVerse.Items.Remove(lvVerse.SelectedItems(0))
                        rtbVerse.Clear()
                    End If
                End If
            End If
        End If
        lvVerse.Focus()
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        ' Rows are not moved. Instead, the three texts (reference, verse text and verse ID) are
        ' swapped with the row above, and then the upper row is selected so the highlight follows
        ' the verse.
        If btnAdd.Text = "Update" Then
            If Val(tbTitle.Tag) > 2 Then
                If lvVerse.SelectedItems.Count > 0 Then
                    If lvVerse.SelectedItems.Item(0).Index > 0 Then
                        Dim strVerse, strLang, strId As String
                        With lvVerse.SelectedItems(0)
                            strVerse = .Text
                            strLang = .SubItems(1).Text
                            strId = .SubItems(2).Text
                            .Text = lvVerse.Items(lvVerse.SelectedItems(0).Index - 1).Text
                            .SubItems(1).Text = lvVerse.Items(lvVerse.SelectedItems(0).Index - 1).SubItems(1).Text
                            .SubItems(2).Text = lvVerse.Items(lvVerse.SelectedItems(0).Index - 1).SubItems(2).Text
                        End With
                        ' This still reads the original selected index, because the selection only
                        ' changes at .Selected below, so Index - 1 is still the upper row.
                        With lvVerse.Items(lvVerse.SelectedItems(0).Index - 1)
                            .Text = strVerse
                            .SubItems(1).Text = strLang
                            .SubItems(2).Text = strId
                            .Selected = True
                        End With
                    End If
                End If
            End If
        End If
        lvVerse.Focus()
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        ' This mirrors btnUp_Click with the row below. The index guard keeps the last row from
        ' being swapped past the end.
        If btnAdd.Text = "Update" Then
            If Val(tbTitle.Tag) > 2 Then
                If lvVerse.SelectedItems.Count > 0 Then
                    If lvVerse.SelectedItems.Item(0).Index < lvVerse.Items.Count - 1 Then
                        Dim strVerse, strLang, strId As String
                        With lvVerse.SelectedItems(0)
                            strVerse = .Text
                            strLang = .SubItems(1).Text
                            strId = .SubItems(2).Text
                            .Text = lvVerse.Items(lvVerse.SelectedItems(0).Index + 1).Text
                            .SubItems(1).Text = lvVerse.Items(lvVerse.SelectedItems(0).Index + 1).SubItems(1).Text
                            .SubItems(2).Text = lvVerse.Items(lvVerse.SelectedItems(0).Index + 1).SubItems(2).Text
                        End With
                        With lvVerse.Items(lvVerse.SelectedItems(0).Index + 1)
                            .Text = strVerse
                            .SubItems(1).Text = strLang
                            .SubItems(2).Text = strId
                            .Selected = True
                        End With

                    End If
                End If
            End If
        End If
        lvVerse.Focus()
    End Sub

    ''' <summary>
    ''' An exchange sort puts rows in ascending order of the verse ID held in SubItems(2). For
    ''' example, IDs 30,10,20 become 10,30,20 when i=0, and then 10,20,30 when i=1.
    ''' </summary>
    Private Sub btnOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrder.Click
        Dim i, j As Integer
        If btnAdd.Text = "Update" Then
            If Val(tbTitle.Tag) > 2 Then
                If lvVerse.Items.Count > 0 Then
                    For i = 0 To lvVerse.Items.Count - 1
                        For j = i + 1 To lvVerse.Items.Count - 1
                            If CInt(lvVerse.Items(i).SubItems(2).Text) > CInt(lvVerse.Items(j).SubItems(2).Text) Then
                                ExchangeItem(lvVerse.Items(i), lvVerse.Items(j))
                            End If
                        Next
                    Next
                End If
            End If
        End If
    End Sub

    Private Sub lvVerse_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvVerse.SelectedIndexChanged
        ' The preview shows the reference, a line break, and then the verse text from SubItems(1).
        ' English text gets one leading space.
        If lvVerse.SelectedItems.Count > 0 Then rtbVerse.Text = IIf(mstrLang = "E", " ", "").ToString & lvVerse.SelectedItems(0).Text & vbCrLf & lvVerse.SelectedItems(0).SubItems(1).Text
    End Sub

    Private Sub lvVerse_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvVerse.DoubleClick
        ' Passes the reference text, such as "Name-3:16", to the main window. It uses the first
        ' selected row.
        If lvVerse.Items.Count > 0 Then gApp.ShowVerse(lvVerse.SelectedItems(0).Text)
    End Sub

    ''' <summary>
    ''' LoadBooks must run before LoadVerseList, because selecting the first list immediately
    ''' triggers LoadVerses. LoadVerses turns book numbers into names by indexing cbBook.
    ''' </summary>
    Private Sub SetData()
        Me.Cursor = Cursors.WaitCursor
        ClearData()
        SetFonts()
        LoadBooks()     'Load the books
        LoadVerseList()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Edit and Delete start disabled. LoadVerseList or ShowList re-enables them only when a list
    ''' is actually found.
    ''' </summary>
    Private Sub ClearData()
        cbVerseLists.Items.Clear()
        tbTitle.Text = ""
        rtbNotes.Text = ""
        lvVerse.Items.Clear()
        rtbVerse.Text = ""
        btnEdit.Enabled = False
        btnDelete.Enabled = False
    End Sub

    ''' <summary>
    ''' One Font object is shared by the combo, the title box and the verse list, and another by
    ''' both rich text boxes. Tamil uses slightly larger sizes.
    ''' </summary>
    Private Sub SetFonts()
        Dim fTitle As Font
        Dim fNotes As Font
        If mstrLang = "E" Then
            fTitle = New System.Drawing.Font("Georgia", 11.75!, FontStyle.Regular)
            fNotes = New System.Drawing.Font("Georgia", 12.75!, FontStyle.Regular)
        Else
            fTitle = New System.Drawing.Font("Tamil Bible", 13.25!, FontStyle.Regular)
            fNotes = New System.Drawing.Font("Tamil Bible", 14.0!, FontStyle.Regular)
        End If
        cbVerseLists.Font = fTitle
        tbTitle.Font = fTitle
        rtbNotes.Font = fNotes
        lvVerse.Font = fTitle
        rtbVerse.Font = fNotes
    End Sub

    ''' <summary>
    ''' No ORDER BY is used, so cbBook holds names in the order the Books table returns them.
    ''' Elsewhere book number n is read from item n-1, so that order must match the numbering
    ''' starting at 1.
    ''' </summary>
    Private Sub LoadBooks()
        Dim cn As OleDbConnection
        Dim orRead As OleDbDataReader
        Dim cm As OleDbCommand
        Dim strSQL As String

        If mstrLang = "E" Then
            strSQL = "SELECT ESName FROM Books"
        Else
            strSQL = "SELECT TSName FROM Books"
        End If
        cn = StartConnection("B")
        cm = New OleDbCommand
        With cm
            .CommandType = CommandType.Text
            .CommandText = strSQL
            .Connection = cn
        End With
        orRead = cm.ExecuteReader
        cm.Dispose()
        cbBook.Items.Clear()
        Do While orRead.Read
            cbBook.Items.Add(orRead.Item(0).ToString())
        Loop

        'Close the reader connection
        orRead.Close()
        orRead = Nothing

        CloseConnection(cn)
    End Sub

    ''' <summary>
    ''' OleDb binds "?" placeholders by position, so the parameter name here is only a label.
    ''' </summary>
    Private Sub LoadVerseList()
        Dim cn As OleDbConnection
        Dim orRead As OleDbDataReader
        Dim cm As OleDbCommand

        cn = StartConnection("V")
        cm = New OleDbCommand
        With cm
            .CommandType = CommandType.Text
            .CommandText = "SELECT L_ID, L_Name FROM VL_List WHERE L_Lang = ? ORDER BY L_ID"
            .Parameters.AddWithValue("L_Lang", mstrLang)
            .Connection = cn
        End With
        orRead = cm.ExecuteReader
        cm.Dispose()
        cbVerseLists.Items.Clear()
        mList.Clear()
        Dim intCnt As Integer = 0
        Do While orRead.Read
            mList.Add(orRead.Item(0).ToString())
            cbVerseLists.Items.Add(orRead.Item(1).ToString())
            intCnt += 1
        Loop
        ' LoadVerses later appends a " (Ref: ...)" part to this label and relies on this text
        ' coming first.
        lblVerses.Text = intCnt.ToString & " verse list(s) found."

        If cbVerseLists.Items.Count > 0 Then
            ' Setting the index raises SelectedIndexChanged, which loads the first list's notes
            ' and verses right away through ShowList.
            cbVerseLists.SelectedIndex = 0
            tbTitle.Text = cbVerseLists.Text
            btnEdit.Enabled = True
            btnDelete.Enabled = True
        End If

        ' OK, close the reader connection
        orRead.Close()
        orRead = Nothing

        CloseConnection(cn)
    End Sub

    ''' <summary>
    ''' Maps the combo's position to an L_ID through mList, loads the notes, and keeps the ID in
    ''' tbTitle.Tag. Edit, delete, save and OK all read the ID from there.
    ''' </summary>
    Private Sub ShowList()
        Dim cn As OleDbConnection
        Dim orRead As OleDbDataReader
        Dim cm As OleDbCommand

        cn = StartConnection("V")
        cm = New OleDbCommand
        With cm
            .CommandType = CommandType.Text
            .CommandText = "SELECT L_ID, L_Notes FROM VL_List WHERE L_ID = ?"
            .Parameters.AddWithValue("L_ID", CInt(mList(cbVerseLists.SelectedIndex)))
            .Connection = cn
        End With
        orRead = cm.ExecuteReader
        cm.Dispose()
        tbTitle.Text = cbVerseLists.Text
        If orRead.Read Then
            ' Tag receives the reader's raw value, not a string. Later code reads it back through
            ' CInt or Val.
            tbTitle.Tag = orRead.Item(0)
            ' Notes are stored as RTF text, as written by AddVerseList, so formatting survives the
            ' round trip.
            rtbNotes.Rtf = orRead.Item(1).ToString()
            btnEdit.Enabled = True
            btnDelete.Enabled = True
            tbTitle.ReadOnly = True
            rtbNotes.ReadOnly = True
            tbTitle.ForeColor = Color.Gray
        End If

        ' OK, close the reader connection
        orRead.Close()
        orRead = Nothing

        CloseConnection(cn)
        ' Verses are loaded only for a positive ID, once the notes connection has been closed.
        If CInt(tbTitle.Tag) > 0 Then LoadVerses(CInt(tbTitle.Tag))
    End Sub

    ''' <summary>
    ''' This is a two-step load. Verse IDs come from VL_Verse through the "V" connection and are
    ''' joined as "12,57,301". That string feeds an IN clause against the language's Bible table
    ''' through the "B" connection.
    ''' </summary>
    Private Sub LoadVerses(ByVal intL_Id As Integer)
        Dim cn As OleDbConnection
        Dim orRead As OleDbDataReader
        Dim cm As OleDbCommand
        Dim strSQL As String

        '#################################################################################
        'Step 1: Read the Verse Ids from the database
        '#################################################################################
        cn = StartConnection("V")
        cm = New OleDbCommand
        With cm
            .CommandType = CommandType.Text
            .CommandText = "SELECT V_ID FROM VL_Verse WHERE V_L_ID = " & intL_Id & " ORDER BY V_ID"
            .Connection = cn
        End With
        orRead = cm.ExecuteReader
        cm.Dispose()

        lvVerse.Items.Clear()
        Dim strVerIds As String = ""
        Dim intRecs As Integer = 0
        Do While orRead.Read
            strVerIds += orRead.Item(0).ToString & ","
            intRecs += 1
        Loop
        ' Splitting on " (Ref: " keeps only the text before any earlier suffix, so repeated calls
        ' replace the count instead of stacking it. For example, "4 verse list(s) found. (Ref: 2
        ' verse(s) found.)" becomes "4 verse list(s) found. (Ref: 5 verse(s) found.)".
        lblVerses.Text = Split(lblVerses.Text, " (Ref: ")(0) & " (Ref: " & intRecs.ToString & " verse(s) found.)"

        ' OK, close the reader connection
        orRead.Close()
        orRead = Nothing

        CloseConnection(cn)
        If strVerIds.Length > 0 Then
            ' Drops the trailing comma left by the loop. The Length check above means the IN list
            ' is never empty.
            strVerIds = strVerIds.Substring(0, strVerIds.Length - 1)

            '#################################################################################
            'Step 2: Read the Verses from the database
            '#################################################################################
            If mstrLang = "E" Then
                ' ORDER BY ID means the rows come back in ascending verse-ID order, whatever order
                ' they were saved in.
                strSQL = "SELECT * FROM Bible_English WHERE ID IN (" & strVerIds & ") ORDER BY ID"
            Else
                strSQL = "SELECT * FROM Bible_Tamil WHERE ID IN (" & strVerIds & ") ORDER BY ID"
            End If

            cn = StartConnection("B")
            cm = New OleDbCommand
            With cm
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = cn
            End With
            orRead = cm.ExecuteReader
            cm.Dispose()

            ' Suspends ListView repainting while rows are added, and EndUpdate below resumes it.
            lvVerse.BeginUpdate()
            Do While orRead.Read
                Dim lviVerse As New ListViewItem
                ' Column 1 is a book number starting at 1. Columns 2 and 3 are joined with a colon
                ' to form the reference, column 4 becomes the verse text in SubItems(1), and
                ' column 0 becomes the ID in SubItems(2).
                lviVerse.Text = cbBook.Items.Item(CInt(orRead.Item(1)) - 1).ToString & "-" & orRead.Item(2).ToString & ":" & orRead.Item(3).ToString
                lviVerse.SubItems.Add(orRead.Item(4).ToString)
                lviVerse.SubItems.Add(orRead.Item(0).ToString)
                lvVerse.Items.Add(lviVerse)
            Loop
            lvVerse.EndUpdate()

            ' OK, close the reader connection
            orRead.Close()
            orRead = Nothing

            CloseConnection(cn)
        End If
    End Sub

    ''' <summary>
    ''' Fetches one verse by ID and appends it to the end of lvVerse. A verse already in the list is
    ''' skipped silently, so each ID appears at most once.
    ''' </summary>
    Private Sub AddVerse(ByVal intId As Integer)
        Dim cn As OleDbConnection
        Dim orRead As OleDbDataReader
        Dim cm As OleDbCommand
        Dim strSQL As String

        '#################################################################################
        'Step 1: Form the SQL for selecting the Verse
        '#################################################################################
        If mstrLang = "E" Then
            strSQL = "SELECT * FROM Bible_English WHERE ID = " & intId
        Else
            strSQL = "SELECT * FROM Bible_Tamil WHERE ID = " & intId
        End If

        cn = StartConnection("B")
        cm = New OleDbCommand
        With cm
            .CommandType = CommandType.Text
            .CommandText = strSQL
            .Connection = cn
        End With
        orRead = cm.ExecuteReader
        cm.Dispose()
        If orRead.Read Then
            If Not IsVerseFound(CInt(orRead.Item(0))) Then
                Dim lviVerse As New ListViewItem
                lviVerse.Text = cbBook.Items.Item(CInt(orRead.Item(1)) - 1).ToString & "-" & orRead.Item(2).ToString & ":" & orRead.Item(3).ToString
                lviVerse.SubItems.Add(orRead.Item(4).ToString)
                lviVerse.SubItems.Add(orRead.Item(0).ToString)
                lvVerse.Items.Add(lviVerse)
            End If
        End If

        ' OK, close the reader connection
        orRead.Close()
        orRead = Nothing

        CloseConnection(cn)
    End Sub

    ''' <summary>
    ''' Does a linear scan comparing each row's SubItems(2) ID with the given ID. It returns False
    ''' for an empty list.
    ''' </summary>
    Private Function IsVerseFound(ByVal intId As Integer) As Boolean
        Dim lvi As ListViewItem
        Dim blnFound As Boolean = False

        For Each lvi In lvVerse.Items
            If CInt(lvi.SubItems(2).Text) = intId Then
                blnFound = True
                Exit For
            End If
        Next

        Return blnFound
    End Function

    ''' <summary>
    ''' Swaps only the three texts. The ListViewItem objects keep their positions, so selection and
    ''' indexes stay with the position, not with the verse.
    ''' </summary>
    Private Sub ExchangeItem(ByVal lviFrom As ListViewItem, ByVal lviTo As ListViewItem)
        Dim strVerse As String = lviFrom.Text
        Dim strLang As String = lviFrom.SubItems(1).Text
        Dim strId As String = lviFrom.SubItems(2).Text
        lviFrom.Text = lviTo.Text
        lviFrom.SubItems(1).Text = lviTo.SubItems(1).Text
        lviFrom.SubItems(2).Text = lviTo.SubItems(2).Text
        lviTo.Text = strVerse
        lviTo.SubItems(1).Text = strLang
        lviTo.SubItems(2).Text = strId
    End Sub

    Private Sub AddVerseList()
        Dim cn As OleDbConnection
        Dim cm As OleDbCommand

        cn = StartConnection("V")
        cm = New OleDbCommand
        With cm
            .CommandType = CommandType.Text
            ' The three "?" placeholders are filled by position from the parameters added below,
            ' in the order name, language and notes.
            .CommandText = "INSERT INTO VL_List(L_Name, L_Lang, L_Notes) VALUES (?, ?, ?)"
            .Connection = cn

            .Parameters.Add("L_Name", OleDbType.VarChar, 120, "L_Name")
            .Parameters.Add("L_Lang", OleDbType.VarChar, 1, "L_Lang")
            .Parameters.Add("L_Notes", OleDbType.LongVarChar)
            .Parameters("L_Name").Value = tbTitle.Text
            .Parameters("L_Lang").Value = mstrLang
            .Parameters("L_Notes").Value = rtbNotes.Rtf
        End With
        Dim intId As Integer
        ' The new list's ID is taken as the largest L_ID after the insert, read on the same
        ' connection. If the insert reports no rows, intId stays 0.
        If cm.ExecuteNonQuery > 0 Then
            cm.Dispose()
            cm = New OleDbCommand
            With cm
                .CommandType = CommandType.Text
                .CommandText = "SELECT MAX(L_ID) AS MaxId FROM VL_List"
                .Connection = cn
            End With
            Dim orRead As OleDbDataReader
            orRead = cm.ExecuteReader
            If orRead.Read Then
                intId = CInt(orRead.Item(0))
            End If
            ' OK, close the reader connection
            orRead.Close()
            orRead = Nothing
        End If
        cm.Dispose()
        CloseConnection(cn)
        ' The verse rows are written under the ID just obtained, in the current lvVerse order.
        AddVerses(intId)

        ' mstrMode picks "created" or "modified", because EditVerseList also finishes through this
        ' method.
        MsgBox("Verse List: " & tbTitle.Text & " has been " & IIf(mstrMode = "ADD", "created", "modified").ToString & " successfully !!!", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Writes one VL_Verse row per lvVerse item, pairing the list ID with the verse ID from
    ''' SubItems(2). A single command is reused, and its parameters are cleared each pass.
    ''' </summary>
    Private Sub AddVerses(ByVal intL_Id As Integer)
        Dim cn As OleDbConnection
        Dim cm As OleDbCommand
        Dim strSQL As String

        cn = StartConnection("V")
        cm = New OleDbCommand
        With cm
            .CommandType = CommandType.Text
            .Connection = cn
        End With
        For i As Integer = 0 To lvVerse.Items.Count - 1
            ' No column list is given, so the values go into VL_Verse's columns in table order:
            ' list ID first, then verse ID.
            strSQL = "INSERT INTO VL_Verse VALUES(?, ?)"
            cm.CommandText = strSQL
            cm.Parameters.Clear()
            cm.Parameters.AddWithValue("V_L_ID", intL_Id)
            cm.Parameters.AddWithValue("V_ID", CInt(lvVerse.Items(i).SubItems(2).Text))
            cm.ExecuteNonQuery()
        Next
        cm.Dispose()
        CloseConnection(cn)
    End Sub

    ''' <summary>
    ''' A modification is done as delete-and-reinsert. The VL_List row with the Tag ID is removed,
    ''' and then AddVerseList inserts a new row, so the list gets a new L_ID. The reinsert happens
    ''' only if the delete removed a row.
    ''' </summary>
    Private Sub EditVerseList()
        Dim cn As OleDbConnection
        Dim cm As OleDbCommand
        Dim intRecs As Integer

        cn = StartConnection("V")
        cm = New OleDbCommand
        With cm
            .CommandType = CommandType.Text
            .CommandText = "DELETE FROM VL_List WHERE L_Id = " & CInt(tbTitle.Tag)
            .Connection = cn
        End With
        intRecs = cm.ExecuteNonQuery
        cm.Dispose()
        CloseConnection(cn)
        If intRecs > 0 Then AddVerseList()
    End Sub

    Private Sub DeleteVerseList()
        ' The default button is the second one (No), so pressing Enter does not delete.
        If MessageBox.Show("Do you really want to delete this verse list?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub

        Dim cn As OleDbConnection
        Dim cm As OleDbCommand
        Dim intRecs As Integer

        cn = StartConnection("V")
        cm = New OleDbCommand
        With cm
            .CommandType = CommandType.Text
            .CommandText = "DELETE FROM VL_List WHERE L_Id = " & CInt(tbTitle.Tag)
            .Connection = cn
        End With
        intRecs = cm.ExecuteNonQuery
        cm.Dispose()
        CloseConnection(cn)
        ' The form is reloaded only when a row was actually removed, and it then shows the first
        ' remaining list.
        If intRecs > 0 Then
            MsgBox("The verse list: " & tbTitle.Text & " has been deleted successfully !!!", MsgBoxStyle.Information)
            SetData()
        End If
    End Sub

    ''' <summary>
    ''' The order matters. ShowVerseLists replaces the whole main-window text with the notes, and
    ''' ShowListVerses then inserts the title above them and appends the verses below.
    ''' </summary>
    Private Sub ShowVerseList()
        Me.Cursor = Cursors.WaitCursor
        ShowVerseLists()            'Shows the verse lists
        ShowListVerses()            'Shows the verse of the verse list
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ShowVerseLists()
        Dim cn As OleDbConnection
        Dim orRead As OleDbDataReader
        Dim cm As OleDbCommand

        cn = StartConnection("V")
        cm = New OleDbCommand
        With cm
            .CommandType = CommandType.Text
            .CommandText = "SELECT L_Notes FROM VL_List WHERE L_ID = " & Val(tbTitle.Tag)
            .Connection = cn
        End With
        orRead = cm.ExecuteReader
        cm.Dispose()
        ' The main window is cleared only when the list's row exists. Otherwise its current
        ' content stays as it is.
        If orRead.Read Then
            gApp.rtfChapter.Clear()
            gApp.rtfChapter.Rtf = orRead.Item(0).ToString()
        End If

        ' OK, close the reader connection
        orRead.Close()
        orRead = Nothing

        CloseConnection(cn)
    End Sub

    ''' <summary>
    ''' Repeats the two-step ID-then-verse query used by LoadVerses, but writes formatted text into
    ''' gApp.rtfChapter instead of filling the ListView.
    ''' </summary>
    Private Sub ShowListVerses()
        Dim cn As OleDbConnection
        Dim orRead As OleDbDataReader
        Dim cm As OleDbCommand
        Dim strSQL As String

        '#################################################################################
        'Step 1: Read the Verse Ids from the database
        '#################################################################################
        cn = StartConnection("V")
        cm = New OleDbCommand
        With cm
            .CommandType = CommandType.Text
            .CommandText = "SELECT V_ID FROM VL_Verse WHERE V_L_ID = " & Val(tbTitle.Tag) & " ORDER BY V_ID"
            .Connection = cn
        End With
        orRead = cm.ExecuteReader
        cm.Dispose()

        lvVerse.Items.Clear()
        Dim strVerIds As String = ""
        Do While orRead.Read
            strVerIds += orRead.Item(0).ToString & ","
        Loop

        ' OK, close the reader connection
        orRead.Close()
        orRead = Nothing

        CloseConnection(cn)
        If strVerIds.Length > 0 Then
            strVerIds = strVerIds.Substring(0, strVerIds.Length - 1)

            '#################################################################################
            'Step 2: Read the Verses from the database
            '#################################################################################
            Dim fntTitle As Font
            Dim fntVerse As Font
            If mstrLang = "E" Then
                fntTitle = New Font("Cambria", 20.0!, FontStyle.Bold)
                fntVerse = New System.Drawing.Font("Cambria", 12.0!, FontStyle.Regular)
                strSQL = "SELECT * FROM Bible_English WHERE ID IN (" & strVerIds & ") ORDER BY ID"
            Else
                ' Tamil uses the same font family as the form's Tamil fonts, with a larger title
                ' size than English.
                fntTitle = New Font("Tamil Bible", 22.0!, FontStyle.Bold)
                fntVerse = New System.Drawing.Font("Tamil Bible", 12.0!, FontStyle.Regular)
                strSQL = "SELECT * FROM Bible_Tamil WHERE ID IN (" & strVerIds & ") ORDER BY ID"
            End If

            cn = StartConnection("B")
            cm = New OleDbCommand
            With cm
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = cn
            End With
            orRead = cm.ExecuteReader
            cm.Dispose()

            ' LockWindowUpdate stops the rich text box from redrawing during the many insertions
            ' below. The call with 0 at the end releases it.
            LockWindowUpdate(gApp.rtfChapter.Handle.ToInt32())
            With gApp.rtfChapter
                .SelectionStart = 0
                .SelectionFont = fntTitle
                .SelectionColor = Color.DarkGreen
                .SelectionAlignment = HorizontalAlignment.Center
                ' Inserting at position 0 places the centred title above the notes already loaded
                ' by ShowVerseLists.
                .SelectedText = tbTitle.Text & vbCrLf & vbCrLf
                .SelectionAlignment = HorizontalAlignment.Left
                ' Moves the caret to the end, after the notes. The bullet and indent settings set
                ' there apply to each verse paragraph inserted afterwards.
                .SelectionStart = .Text.Length
                .SelectionFont = fntVerse
                .SelectedText = vbCrLf & vbCrLf
                .SelectionBullet = True
                .SelectionIndent = 20
                .SelectionHangingIndent = -15
            End With

            Do While orRead.Read
                With gApp.rtfChapter
                    .SelectionFont = fntVerse
                    .SelectionColor = Color.Teal
                    ' Each verse is written as a teal reference, in the same "Name-x:y" form as
                    ' the ListView, followed by the dark-blue text and a line break.
                    .SelectedText = cbBook.Items.Item(CInt(orRead.Item(1)) - 1).ToString & "-" & orRead.Item(2).ToString & ":" & orRead.Item(3).ToString
                    .SelectionColor = Color.DarkBlue
                    .SelectedText = " " & orRead.Item(4).ToString & vbCrLf
                End With
            Loop
            ' Returns the caret to the start so the main window opens at the title.
            gApp.rtfChapter.SelectionStart = 0
            LockWindowUpdate(0)

            ' OK, close the reader connection
            orRead.Close()
            orRead = Nothing

            CloseConnection(cn)
        End If
    End Sub

    Private Sub rtbNotes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbNotes.TextChanged
    End Sub

    Private Sub rtbVerse_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbVerse.TextChanged
    End Sub

End Class
End Namespace
