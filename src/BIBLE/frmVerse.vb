' Modal picker that lets the user choose a verse by book, chapter and verse number and returns
' that verse's row ID. GetVerse sets the language and position, then shows the dialog. Load fills
' the books, and each combo's selection cascades into the next: a book refills chapters, a chapter
' refills verses, and a verse loads its text and stores its ID in mintVerse. After the form
' closes, GetVerse hands mintVerse back through VerseId.
Imports System.Data
Imports System.Data.OleDb
Namespace Bible
Public Class frmVerse
    ''' <summary>
    ''' Row ID of the verse last shown; 0 means none, which is what GetVerse returns after Escape.
    ''' </summary>
    Private mintVerse As Integer = 0
    ''' <summary>
    ''' "E" selects the English columns and tables, and any other value selects the Tamil ones. It
    ''' must be set before the form loads, since FillBooks reads it.
    ''' </summary>
    Private mLang As String = "E"

    Private Sub frmVerse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Escape reaches the form even while a combo box or the text box has focus.
        Me.KeyPreview = True
        rtbVerse.SelectionIndent = 15
        rtbVerse.SelectionHangingIndent = -10
        SetData()
    End Sub
    Private Sub frmVerse_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            mintVerse = 0
            Me.Close()
        End If
    End Sub
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Me.Close()
    End Sub
    Private Sub cbBook_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbBook.SelectedIndexChanged
        If cbBook.SelectedIndex > -1 Then
            FillChapters()
        End If
    End Sub
    Private Sub cbChapter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbChapter.SelectedIndexChanged
        If cbChapter.SelectedIndex > -1 Then
            FillVerses()
        End If
    End Sub
    Private Sub cbVerse_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVerse.SelectedIndexChanged
        If cbVerse.SelectedIndex > -1 Then
            FillVerse()
        End If
    End Sub

    Public Sub GetVerse(ByVal frm As Form, ByRef VerseId As Integer, ByVal pt As Point, ByVal strLang As String)
        ' Moves the form left so its right edge lands 2 px past the given point: with pt.X = 500
        ' and Width = 300, the left edge is 202 and the right edge 502.
        pt.X = pt.X - (Me.Width - 2)
        mLang = strLang
        If mLang = "E" Then
            cbBook.Font = New Font("Georgia", 8.25, FontStyle.Regular)
            rtbVerse.Font = New Font("Georgia", 10, FontStyle.Regular)
        Else
            cbBook.Font = New Font("Tamil Bible", 10, FontStyle.Regular)
            rtbVerse.Font = New Font("Tamil Bible", 11, FontStyle.Regular)
        End If
        Me.Location = pt
        ShowDialog(frm)
        cbBook.Focus()
        ' Escape leaves 0 here; any other way of closing returns the ID of the verse last shown.
        VerseId = mintVerse
    End Sub

    Private Sub SetData()
        Me.Cursor = Cursors.WaitCursor
        FillBooks()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub FillBooks()
        Dim strSQL As String
        If mLang = "E" Then
            ' Books are read in ID order so that a combo index plus 1 equals the book ID used by
            ' the later queries.
            strSQL = "SELECT EName FROM Books ORDER BY ID"
        Else
            strSQL = "SELECT TName FROM Books ORDER BY ID"
        End If

        Dim cnn As OleDbConnection
        cnn = StartConnection("B")
        Dim cmd As New OleDbCommand, dr As OleDbDataReader
        With cmd
            .CommandType = CommandType.Text
            .CommandText = strSQL
            .Connection = cnn
        End With
        dr = cmd.ExecuteReader
        cmd.Dispose()

        cbBook.Items.Clear()
        While dr.Read
            cbBook.Items.Add(dr(0).ToString)
        End While
        If cbBook.Items.Count > 0 Then
            ' Setting the index fires SelectedIndexChanged, so this one line also fills the
            ' chapters and verses and loads the first verse of the first book.
            cbBook.SelectedIndex = 0
        End If

        dr.Close()
        dr = Nothing
        CloseConnection(cnn)
    End Sub
    Private Sub FillChapters()
        Me.Cursor = Cursors.WaitCursor
        Dim cnn As OleDbConnection
        cnn = StartConnection("B")
        Dim cmd As New OleDbCommand, dr As OleDbDataReader
        With cmd
            .CommandType = CommandType.Text
            ' Book ID is the combo index plus 1; for example, index 0 queries ID 1. This relies on
            ' book IDs running from 1 without gaps.
            .CommandText = "SELECT Chapters FROM Books WHERE ID = " & cbBook.SelectedIndex + 1
            .Connection = cnn
        End With
        dr = cmd.ExecuteReader
        cmd.Dispose()

        cbChapter.Items.Clear()
        If dr.Read Then
            ' Chapters holds a count, so chapters 1 through that number are listed. A count of 0
            ' leaves the list empty, and no verse is loaded.
            Dim intEnd As Integer = dr(0)
            For intStart As Integer = 1 To intEnd
                cbChapter.Items.Add(intStart)
            Next
            If cbChapter.Items.Count > 0 Then
                cbChapter.SelectedIndex = 0
            End If
        End If

        dr.Close()
        dr = Nothing
        CloseConnection(cnn)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub FillVerses()
        Me.Cursor = Cursors.WaitCursor
        Dim strSQL As String
        If mLang = "E" Then
            ' Verse numbers are counted, not read: with 31 rows for the chapter the list shows 1
            ' to 31, which assumes verses are numbered from 1 without gaps.
            strSQL = "SELECT COUNT(*) AS Cnt FROM Bible_English WHERE BookID = " & cbBook.SelectedIndex + 1 & " AND Chapter = " & cbChapter.SelectedIndex + 1
        Else
            strSQL = "SELECT COUNT(*) AS Cnt FROM Bible_Tamil WHERE BookID = " & cbBook.SelectedIndex + 1 & " AND Chapter = " & cbChapter.SelectedIndex + 1
        End If
        Dim cnn As OleDbConnection
        cnn = StartConnection("B")
        Dim cmd As New OleDbCommand, dr As OleDbDataReader
        With cmd
            .CommandType = CommandType.Text
            .CommandText = strSQL
            .Connection = cnn
        End With
        dr = cmd.ExecuteReader
        cmd.Dispose()

        cbVerse.Items.Clear()
        If dr.Read Then
            Dim intEnd As Integer = dr(0)
            For intStart As Integer = 1 To intEnd
                cbVerse.Items.Add(intStart)
            Next
            If cbVerse.Items.Count > 0 Then
                cbVerse.SelectedIndex = 0
            End If
        End If

        dr.Close()
        dr = Nothing
        CloseConnection(cnn)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub FillVerse()
        Me.Cursor = Cursors.WaitCursor
        Dim strSQL As String
        If mLang = "E" Then
            strSQL = "SELECT ID, Scripture FROM Bible_English WHERE BookID = " & cbBook.SelectedIndex + 1 & " AND Chapter = " & cbChapter.SelectedIndex + 1 & " AND Verse = " & cbVerse.SelectedIndex + 1
        Else
            strSQL = "SELECT ID, Scripture FROM Bible_Tamil WHERE BookID = " & cbBook.SelectedIndex + 1 & " AND Chapter = " & cbChapter.SelectedIndex + 1 & " AND Verse = " & cbVerse.SelectedIndex + 1
        End If

        Dim cnn As OleDbConnection
        cnn = StartConnection("B")
        Dim cmd As New OleDbCommand, dr As OleDbDataReader
        With cmd
            .CommandType = CommandType.Text
            .CommandText = strSQL
            .Connection = cnn
        End With
        dr = cmd.ExecuteReader
        cmd.Dispose()

        rtbVerse.Clear()
        If dr.Read Then
            mintVerse = dr(0)
            ' Shows the reference, a blank line, then the text; for book "John", chapter 3, verse
            ' 16, the first line reads " John 3:16". Tamil text gets one extra leading space.
            rtbVerse.Text = " " & cbBook.Text & " " & cbChapter.Text & ":" & cbVerse.Text & vbCrLf & vbCrLf & IIf(mLang = "T", " ", "").ToString & dr(1).ToString
        End If

        dr.Close()
        dr = Nothing
        CloseConnection(cnn)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub rtbVerse_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbVerse.TextChanged

    End Sub
End Class
End Namespace
