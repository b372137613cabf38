' Holds the application's shared state: display colours, fonts, book names, bookmarks and the
' selected Bible mode, all kept in public module fields that every form reads. It also starts the
' program and provides helpers for Jet database access, rich text escaping and SQL LIKE escaping.
' GetParameters loads the fields from the per-user VB settings store and SaveParameters and
' SaveBookMarks write them back under the same section and key names, so the two must be kept in
' step. Each StartConnection is meant to be paired with a CloseConnection, as SetBookNames shows.
Imports System.Data.OleDb
Namespace Bible
Module Main
    Public gApp As frmBible
    ''' <summary>
    ''' Declared with an upper bound of 66, so it has 67 slots (0 to 66); SetBookNames fills them
    ''' from index 0 in the order of the Books table's ID.
    ''' </summary>
    Public gstrBooksNameShort(66) As String
    Public gstrBooksNameLong(66) As String
    Public gblnSearch As Boolean
    Public gblnVerseList As Boolean
    Public gblnFind As Boolean
    Public gblnKb As Boolean
    ''' <summary>
    ''' Thirteen slots, of which GetParameters and SaveBookMarks use only indexes 0 to 11, stored
    ''' under the keys Verse1 to Verse12.
    ''' </summary>
    Public gstrBookMarks(12) As String
    Public gBible As Byte
    ' gBible values.
    Public Const gcintEnglish As Byte = 1
    Public Const gcintTamil As Byte = 2
    Public Const gcintCompare As Byte = 3
    Public gBookColor As Byte
    Public gBookForeColor As Color
    Public gBookBackColor As Color
    Public gTamilNumberColor As Color
    Public gTamilForeColor As Color
    Public gTamilBackColor As Color
    Public gEnglishNumberColor As Color
    Public gEnglishForeColor As Color
    Public gEnglishBackColor As Color
    Public gTamilFont As String
    Public gTamilFontSize As Byte
    Public gEnglishFont As String
    Public gEnglishFontSize As Byte
    Public gChapterLook As Byte
    ''' <summary>
    ''' Stored in settings as its integer value (bsShort is saved as 1, which is also the default
    ''' GetParameters uses).
    ''' </summary>
    Public gBookStyle As BookStyle
    Public gMenuStyle As MenuStyle.MenuStyles
    Public gMenuBackColor As Color
    Public gMenuForeColor As Color
    Public gMenuSeparatorColor As Color
    Public gMenuSideBarColorA As Color
    Public gMenuSideBarColorB As Color
    Public gMenuSelectColorA As Color
    Public gMenuSelectColorB As Color
    Public gMenuSelectColor As Color
    Public gMenuHazyIcons As Boolean
    Public gMenuIconShadow As Boolean
    Public Declare Function LockWindowUpdate Lib "user32" (ByVal hwndLock As Long) As Long
    Public garEng As New System.Collections.ArrayList
    Public garTam As New System.Collections.ArrayList

    Public Enum BookStyle
        bsNone = 0
        bsShort = 1
        bsLong = 2
    End Enum

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread for things such as the
    ''' clipboard and common dialogs.
    ''' </summary>
    <STAThread()> _
    Public Sub Main()
        gApp = New frmBible
        ' ShowDialog runs the form's message loop and returns only when the form closes, so the
        ' program ends when it returns.
        gApp.ShowDialog()
    End Sub

    ''' <summary>
    ''' "B" opens the main data file and "V" opens the verse list file. A failed open shows the
    ''' exception and ends the whole process with End, so any value a caller receives is an open
    ''' connection that the caller owns.
    ''' </summary>
    Public Function StartConnection(Optional ByVal strType As String = "B") As OleDbConnection
        Dim FileName As String
        Select Case strType
            Case "B"
                ' The trailing semicolon ends the Data Source part, because the next segment of
                ' the connection string is appended directly after it.
                FileName = Application.StartupPath & "\Data\THB.dat;"
            Case "V"
                FileName = Application.StartupPath & "\Data\VerseList.lst;"
        End Select

        Dim strCon As String
        strCon = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FileName &
                "Persist Security Info=False;Jet OLEDB:Database Password=YOUR_DATABASE_PASSWORD;"

        Dim cn As New OleDbConnection
        cn.ConnectionString = strCon

        Try
            cn.Open()
            Return cn
        Catch Excp As Exception
            MsgBox(Excp.ToString, MsgBoxStyle.Critical)
            End
        End Try

    End Function

    ''' <summary>
    ''' ByRef lets the final assignment clear the caller's own variable. Returns False after showing
    ''' the message if closing or disposing throws.
    ''' </summary>
    Public Function CloseConnection(ByRef cn As OleDbConnection) As Boolean
        Try
            If (cn.State = ConnectionState.Open) Then
                cn.Close()
            End If
            cn.Dispose()
            cn = Nothing
            Return True
        Catch Excp As Exception
            MsgBox(Excp.ToString, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Escapes text for literal use inside RTF. Backslashes must be doubled first: if braces were
    ''' escaped first, their added backslashes would be doubled too. Example: a{b}\ becomes
    ''' a\{b\}\\.
    ''' </summary>
    Public Function FixStr(ByVal strSrc As String) As String
        Dim strDest As String

        strDest = Replace(strSrc, "\", "\\")
        strDest = Replace(strDest, "}", "\}")
        strDest = Replace(strDest, "{", "\{")

        FixStr = strDest

    End Function

    ''' <summary>
    ''' Replaces each case-sensitive occurrence of strFind in the text of a rich text document with
    ''' strReplace. Control words, escapes, the font table and {\* } groups stay as they are, so a
    ''' search for "par" or "red" leaves \par and \red alone.
    ''' </summary>
    Public Sub ReplaceRtfText(ByVal sbRtf As System.Text.StringBuilder, ByVal strFind As String, ByVal strReplace As String)
        ' The alternation is tried left to right at each position, so an RTF token that starts
        ' there (a font table group whose members hold no nested braces, a {\* } group with no
        ' nested braces, a \'hh escape, a control word with an optional signed number, or a
        ' backslash and any one character) is consumed whole before the find group can match
        ' inside it.
        Dim strRtf As String = System.Text.RegularExpressions.Regex.Replace(sbRtf.ToString(), _
            "\{\\(fonttbl(\{[^{}]*\})*|\*[^{}]*)\}|\\('[0-9a-fA-F]{2}|[a-zA-Z]+-?[0-9]*|.)|(?<find>" & System.Text.RegularExpressions.Regex.Escape(strFind) & ")", _
            Function(m) If(m.Groups("find").Success, strReplace, m.Value))
        ' The caller's StringBuilder is emptied and refilled rather than replaced, so the caller
        ' sees the result through the same object.
        sbRtf.Length = 0
        sbRtf.Append(strRtf)
    End Sub

    ''' <summary>
    ''' Builds one RTF colour table entry from the red, green and blue parts; alpha is dropped.
    ''' Example: Color.FromArgb(0, 128, 192) gives \red0\green128\blue192;.
    ''' </summary>
    Public Function GetRTFColor(ByVal clr As Color) As String
        Return "\red" & clr.R & "\green" & clr.G & "\blue" & clr.B & ";"
    End Function

    ''' <summary>
    ''' Escapes text for use inside a quoted SQL LIKE pattern: an apostrophe is doubled to stay
    ''' inside the string literal, and each wildcard or bracket character is wrapped in brackets so
    ''' it matches itself. Example: it's 50% becomes it''s 50[%].
    ''' </summary>
    Public Function Pattern(ByVal strSource As String) As String
        Dim scChar As String
        Dim n As Integer
        Dim strDest As String
        Dim strPortion As String
        For n = 1 To Len(strSource)
            scChar = Mid(strSource, n, 1)
            Select Case scChar
                Case "'"
                    strPortion = "'" & scChar
                Case "%"
                    strPortion = "[" & scChar & "]"
                Case "^"
                    strPortion = "[" & scChar & "]"
                Case "*"
                    strPortion = "[" & scChar & "]"
                Case "["
                    strPortion = "[" & scChar & "]"
                Case "-"
                    strPortion = "[" & scChar & "]"
                Case "?"
                    strPortion = "[" & scChar & "]"
                Case Else
                    strPortion = scChar
            End Select

            strDest = strDest & strPortion
        Next n

        ' Escaping only ever adds characters, so equal length means nothing was escaped and the
        ' source is returned. An empty source leaves strDest as Nothing, whose length is 0, so the
        ' empty source comes back.
        If (Len(strDest) > Len(strSource)) Then
            Return strDest
        Else
            Return strSource
        End If
    End Function

    ''' <summary>
    ''' "E" selects the English name columns; any other value selects the Tamil ones.
    ''' </summary>
    Public Sub SetBookNames(ByVal strType As String)
        Dim cn As OleDbConnection = StartConnection("B")
        Dim cmd As OleDbCommand = New OleDbCommand
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT * FROM Books ORDER BY ID"
        cmd.Connection = cn
        Dim rd As OleDbDataReader = cmd.ExecuteReader()
        cmd.Dispose()
        Dim bytCount As Byte = 0
        While rd.Read()
            If (strType = "E") = True Then
                gstrBooksNameShort(bytCount) = CStr(rd.Item("ESName"))
                gstrBooksNameLong(bytCount) = CStr(rd.Item("EName"))
            Else
                gstrBooksNameShort(bytCount) = CStr(rd.Item("TSName"))
                gstrBooksNameLong(bytCount) = CStr(rd.Item("TName"))
            End If
            bytCount += 1
        End While
        ' The reader is closed before the connection because the connection cannot be used for
        ' anything else while a reader is open on it.
        rd.Close()
        rd = Nothing
        CloseConnection(cn)
    End Sub

    ''' <summary>
    ''' Every value is converted into a local first and the shared fields are set only at the end,
    ''' so if a conversion such as CByte on a bad stored string throws, no shared field, including
    ''' the bookmarks, has been changed.
    ''' </summary>
    Public Sub GetParameters()
        Dim bytBible, bytBookColor As Byte
        Dim BkFrClr, BkBkClr As Color
        Dim ENFrClr, ENBkClr As Color
        Dim TMFrClr, TMBkClr As Color
        Dim ENNoClr, TMNoClr As Color
        Dim strEN, strTM As String
        Dim bytENFsz, bytTMFsz As Byte
        Dim bytChLook As Byte
        Dim bkbc As BookStyle
        Dim strTemp As String

        ' The default of 2 is gcintTamil.
        strTemp = GetSetting("The Holy Bible", "General", "Bible", "2")
        bytBible = CByte(strTemp)

        strTemp = GetSetting("The Holy Bible", "General", "BookColor", "0")
        bytBookColor = CByte(strTemp)

        ' Colours are stored as OLE colour integers, so ColorTranslator.FromOle reverses what
        ' SaveParameters writes with ToOle.
        strTemp = GetSetting("The Holy Bible", "General", "BookForeColor", ColorTranslator.ToOle(Color.Black).ToString)
        BkFrClr = ColorTranslator.FromOle(CInt(strTemp))

        strTemp = GetSetting("The Holy Bible", "General", "BookBackColor", ColorTranslator.ToOle(Color.White).ToString)
        BkBkClr = ColorTranslator.FromOle(CInt(strTemp))

        strTemp = GetSetting("The Holy Bible", "General", "EnglishNumberColor", ColorTranslator.ToOle(Color.FromArgb(0, 128, 192)).ToString)
        ENNoClr = ColorTranslator.FromOle(CInt(strTemp))

        strTemp = GetSetting("The Holy Bible", "General", "EnglishForeColor", ColorTranslator.ToOle(Color.FromArgb(0, 42, 41)).ToString)
        ENFrClr = ColorTranslator.FromOle(CInt(strTemp))

        strTemp = GetSetting("The Holy Bible", "General", "EnglishBackColor", ColorTranslator.ToOle(Color.White).ToString)
        ENBkClr = ColorTranslator.FromOle(CInt(strTemp))

        strTemp = GetSetting("The Holy Bible", "General", "TamilNumberColor", ColorTranslator.ToOle(Color.FromArgb(0, 0, 49)).ToString)
        TMNoClr = ColorTranslator.FromOle(CInt(strTemp))

        strTemp = GetSetting("The Holy Bible", "General", "TamilForeColor", ColorTranslator.ToOle(Color.FromArgb(0, 0, 0)).ToString)
        TMFrClr = ColorTranslator.FromOle(CInt(strTemp))

        strTemp = GetSetting("The Holy Bible", "General", "TamilBackColor", ColorTranslator.ToOle(Color.White).ToString)
        TMBkClr = ColorTranslator.FromOle(CInt(strTemp))

        strEN = GetSetting("The Holy Bible", "General", "EnglishFont", "Sitka Display, Sylfaen, Georgia")

        strTemp = GetSetting("The Holy Bible", "General", "EnglishFontSize", "13")
        bytENFsz = CByte(strTemp)

        strTM = GetSetting("The Holy Bible", "General", "TamilFont", "Tamil Bible")

        strTemp = GetSetting("The Holy Bible", "General", "TamilFontSize", "14")
        bytTMFsz = CByte(strTemp)

        strTemp = GetSetting("The Holy Bible", "General", "ChapterLook", "0")
        bytChLook = CByte(strTemp)

        strTemp = GetSetting("The Holy Bible", "General", "BookStyle", "1")
        ' The stored integer is converted implicitly to the enum; the default 1 is bsShort.
        bkbc = CInt(strTemp)

        strTemp = GetSetting("The Holy Bible", "General", "MenuStyle", "0")
        Dim Menu As MenuStyle.MenuStyles = CInt(strTemp)
        Dim MFC, MBC, MSC, MSBA, MSBB, MSA, MSB, MS As Color
        strTemp = GetSetting("The Holy Bible", "Menu", "BackColor", ColorTranslator.ToOle(Color.White).ToString)
        MBC = ColorTranslator.FromOle(CInt(strTemp))

        strTemp = GetSetting("The Holy Bible", "Menu", "ForeColor", ColorTranslator.ToOle(System.Drawing.SystemColors.ControlText).ToString)
        MFC = ColorTranslator.FromOle(CInt(strTemp))

        strTemp = GetSetting("The Holy Bible", "Menu", "Separator", ColorTranslator.ToOle(System.Drawing.SystemColors.ControlDark).ToString)
        MSC = ColorTranslator.FromOle(CInt(strTemp))

        strTemp = GetSetting("The Holy Bible", "Menu", "SideBarA", ColorTranslator.ToOle(System.Drawing.SystemColors.Control).ToString)
        MSBA = ColorTranslator.FromOle(CInt(strTemp))

        strTemp = GetSetting("The Holy Bible", "Menu", "SideBarB", ColorTranslator.ToOle(System.Drawing.SystemColors.Control).ToString)
        MSBB = ColorTranslator.FromOle(CInt(strTemp))

        strTemp = GetSetting("The Holy Bible", "Menu", "SelectA", ColorTranslator.ToOle(System.Drawing.SystemColors.Window).ToString)
        MSA = ColorTranslator.FromOle(CInt(strTemp))

        strTemp = GetSetting("The Holy Bible", "Menu", "SelectB", ColorTranslator.ToOle(System.Drawing.SystemColors.Info).ToString)
        MSB = ColorTranslator.FromOle(CInt(strTemp))

        strTemp = GetSetting("The Holy Bible", "Menu", "Select", ColorTranslator.ToOle(System.Drawing.SystemColors.Highlight).ToString)
        MS = ColorTranslator.FromOle(CInt(strTemp))

        ' CBool("-1") is True, so both icon options default to on. SaveParameters writes
        ' Boolean.ToString ("True" or "False"), which CBool also reads back.
        strTemp = GetSetting("The Holy Bible", "Menu", "IconHazy", "-1")
        Dim MIH As Boolean = CBool(strTemp)

        strTemp = GetSetting("The Holy Bible", "Menu", "IconShadow", "-1")
        Dim MIS As Boolean = CBool(strTemp)

        Dim i As Integer
        For i = 0 To 11
            ' An unset bookmark reads as the text ( None ).
            gstrBookMarks(i) = GetSetting("The Holy Bible", "BookMark", "Verse" & CStr(i + 1), "( None )")
        Next

        gBible = bytBible
        gBookColor = bytBookColor
        gBookForeColor = BkFrClr
        gBookBackColor = BkBkClr
        gEnglishNumberColor = ENNoClr
        gEnglishForeColor = ENFrClr
        gEnglishBackColor = ENBkClr
        gTamilNumberColor = TMNoClr
        gTamilForeColor = TMFrClr
        gTamilBackColor = TMBkClr
        gEnglishFont = strEN
        gEnglishFontSize = bytENFsz
        gTamilFont = strTM
        gTamilFontSize = bytTMFsz
        gChapterLook = bytChLook
        gBookStyle = bkbc
        gMenuStyle = Menu
        gMenuBackColor = MBC
        gMenuForeColor = MFC
        gMenuSeparatorColor = MSC
        gMenuSideBarColorA = MSBA
        gMenuSideBarColorB = MSBB
        gMenuSelectColorA = MSA
        gMenuSelectColorB = MSB
        gMenuSelectColor = MS
        gMenuHazyIcons = MIH
        gMenuIconShadow = MIS

    End Sub

    ''' <summary>
    ''' Writes every display setting under the same section and key names that GetParameters reads,
    ''' so a renamed key must be changed in both. Bookmarks are not written here; SaveBookMarks does
    ''' that.
    ''' </summary>
    Public Sub SaveParameters()
        SaveSetting("The Holy Bible", "General", "Bible", gBible.ToString)
        SaveSetting("The Holy Bible", "General", "BookColor", gBookColor.ToString)
        SaveSetting("The Holy Bible", "General", "BookForeColor", ColorTranslator.ToOle(gBookForeColor).ToString)
        SaveSetting("The Holy Bible", "General", "BookBackColor", ColorTranslator.ToOle(gBookBackColor).ToString)
        SaveSetting("The Holy Bible", "General", "EnglishNumberColor", ColorTranslator.ToOle(gEnglishNumberColor).ToString)
        SaveSetting("The Holy Bible", "General", "EnglishForeColor", ColorTranslator.ToOle(gEnglishForeColor).ToString)
        SaveSetting("The Holy Bible", "General", "EnglishBackColor", ColorTranslator.ToOle(gEnglishBackColor).ToString)
        SaveSetting("The Holy Bible", "General", "TamilNumberColor", ColorTranslator.ToOle(gTamilNumberColor).ToString)
        SaveSetting("The Holy Bible", "General", "TamilForeColor", ColorTranslator.ToOle(gTamilForeColor).ToString)
        SaveSetting("The Holy Bible", "General", "TamilBackColor", ColorTranslator.ToOle(gTamilBackColor).ToString)
        SaveSetting("The Holy Bible", "General", "EnglishFont", gEnglishFont)
        SaveSetting("The Holy Bible", "General", "EnglishFontSize", gEnglishFontSize.ToString)
        SaveSetting("The Holy Bible", "General", "TamilFont", gTamilFont)
        SaveSetting("The Holy Bible", "General", "TamilFontSize", gTamilFontSize.ToString)
        SaveSetting("The Holy Bible", "General", "ChapterLook", gChapterLook.ToString)
        ' Enums are saved as their integer values because GetParameters reads them back with CInt.
        SaveSetting("The Holy Bible", "General", "BookStyle", CInt(gBookStyle).ToString)
        SaveSetting("The Holy Bible", "General", "MenuStyle", CInt(gMenuStyle).ToString)
        SaveSetting("The Holy Bible", "Menu", "BackColor", ColorTranslator.ToOle(gMenuBackColor).ToString)
        SaveSetting("The Holy Bible", "Menu", "ForeColor", ColorTranslator.ToOle(gMenuForeColor).ToString)
        SaveSetting("The Holy Bible", "Menu", "Separator", ColorTranslator.ToOle(gMenuSeparatorColor).ToString)
        SaveSetting("The Holy Bible", "Menu", "SideBarA", ColorTranslator.ToOle(gMenuSideBarColorA).ToString)
        SaveSetting("The Holy Bible", "Menu", "SideBarB", ColorTranslator.ToOle(gMenuSideBarColorB).ToString)
        SaveSetting("The Holy Bible", "Menu", "SelectA", ColorTranslator.ToOle(gMenuSelectColorA).ToString)
        SaveSetting("The Holy Bible", "Menu", "SelectB", ColorTranslator.ToOle(gMenuSelectColorB).ToString)
        SaveSetting("The Holy Bible", "Menu", "Select", ColorTranslator.ToOle(gMenuSelectColor).ToString)
        SaveSetting("The Holy Bible", "Menu", "IconHazy", gMenuHazyIcons.ToString)
        SaveSetting("The Holy Bible", "Menu", "IconShadow", gMenuIconShadow.ToString)
    End Sub

    ''' <summary>
    ''' Writes the twelve bookmark slots to keys Verse1 to Verse12, the same keys GetParameters
    ''' reads with ( None ) as the default.
    ''' </summary>
    Public Sub SaveBookMarks()
        Dim intCount As Integer
        For intCount = 0 To 11
            SaveSetting("The Holy Bible", "BookMark", "Verse" & CStr(intCount + 1), gstrBookMarks(intCount))
        Next
    End Sub


End Module
End Namespace
