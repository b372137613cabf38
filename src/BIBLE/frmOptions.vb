' Lets the user edit the Bible reader's display settings and write them back to the shared
' settings held on Main. On load, SetData fills the combo boxes, SetLocal copies Main's values
' into the form's private fields, and LoadParam and the Set* helpers paint sample labels and an
' RTF preview from those fields. Colour and font pickers change only those fields and the swatch
' labels; OK later copies them, along with the menu swatch colours, into Main and calls
' SaveParameters. Defaults writes fixed values instead, and Cancel just closes. The menu tab
' previews a style by pushing swatch colours into a MenuStyle object that owner-draws a sample
' context menu.
Namespace Bible
Public Class frmOptions

    ''' <summary>
    ''' The m fields are working copies of Main's settings, filled by SetLocal and read by every
    ''' preview helper; only btnOK_Click copies them back to Main, so Cancel discards every edit
    ''' made to them.
    ''' </summary>
    Private mbytBible As Byte
    ''' <summary>
    ''' SetBookColor treats 0 as the default black-on-white sample and any other value as the user's
    ''' colours.
    ''' </summary>
    Private mbytBookColor As Byte
    Private mclrBookForeColor As Color
    Private mclrBookBackColor As Color
    Private mclrEnglishNumberColor As Color
    Private mclrEnglishForeColor As Color
    Private mclrEnglishBackColor As Color
    Private mclrTamilNumberColor As Color
    Private mclrTamilForeColor As Color
    Private mclrTamilBackColor As Color
    Private mstrEnglishFont As String
    Private mbytEnglishFontSize As Byte
    Private mstrTamilFont As String
    Private mbytTamilFontSize As Byte
    Private mbytChapterLook As Byte
    Private mbsBookStyle As Main.BookStyle

    ''' <summary>
    ''' Owner-draw renderer for the sample context menu; SetUserSchemes and the checkbox handlers
    ''' set its colours and flags, and lblSample_MouseDown sets its style just before showing the
    ''' menu.
    ''' </summary>
    Private mclsMs As New MenuStyle

#Region " Form Level Methods "

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Combo index 0 to 2 is stored as 1 to 3; LoadParam subtracts 1 again, so both must change
        ' together.
        mbytBible = CByte(cboBible.SelectedIndex + 1)
        Main.gBible = mbytBible
        ' gBookColor 0 is the value SetBookColor reads as "Default", and 1 the user's colours. The
        ' colours stored with 0 match the sample SetBookColor shows for that case.
        If rbBCDefault.Checked = True Then
            Main.gBookColor = 0
            Main.gBookForeColor = Color.Black
            Main.gBookBackColor = Color.White
        Else
            Main.gBookColor = 1
            Main.gBookForeColor = mclrBookForeColor
            Main.gBookBackColor = mclrBookBackColor
        End If

        ' These fixed colours are the same ones SetEnglishChapter shows as the default sample, so
        ' the saved result matches the preview.
        If rbECDefault.Checked = True Then
            Main.gEnglishNumberColor = Color.FromArgb(0, 128, 192)
            Main.gEnglishForeColor = Color.FromArgb(0, 64, 128)
            Main.gEnglishBackColor = Color.White
        Else
            Main.gEnglishNumberColor = mclrEnglishNumberColor
            Main.gEnglishForeColor = mclrEnglishForeColor
            Main.gEnglishBackColor = mclrEnglishBackColor
        End If

        ' These fixed colours are the same ones SetTamilChapter shows as the default sample.
        If rbTCDefault.Checked = True Then
            Main.gTamilNumberColor = Color.FromArgb(0, 128, 128)
            Main.gTamilForeColor = Color.FromArgb(0, 64, 0)
            Main.gTamilBackColor = Color.White
        Else
            Main.gTamilNumberColor = mclrTamilNumberColor
            Main.gTamilForeColor = mclrTamilForeColor
            Main.gTamilBackColor = mclrTamilBackColor
        End If

        ' Fonts are not tied to a radio button; whatever the font dialogs last left in the fields
        ' is saved.
        Main.gEnglishFont = mstrEnglishFont
        Main.gEnglishFontSize = mbytEnglishFontSize
        Main.gTamilFont = mstrTamilFont
        Main.gTamilFontSize = mbytTamilFontSize

        ' SetData fills exactly ten looks, so the index is 0 to 9 and fits the Byte.
        mbytChapterLook = cboChapterLook.SelectedIndex
        Main.gChapterLook = mbytChapterLook

        If rbShort.Checked = True Then mbsBookStyle = Main.BookStyle.bsShort Else mbsBookStyle = Main.BookStyle.bsLong
        Main.gBookStyle = mbsBookStyle

        ' The cast takes the combo index as the enum value, so the item list built in SetData must
        ' stay in the enum's order.
        Main.gMenuStyle = CType(cboMenuStyle.SelectedIndex, MenuStyle.MenuStyles)
        ' Menu colours have no backing fields; the swatch labels' BackColor is where the menu tab
        ' keeps them, so they are read straight from the labels.
        Main.gMenuBackColor = lblMenuBg.BackColor
        Main.gMenuForeColor = lblMenuFg.BackColor
        Main.gMenuSeparatorColor = lblMenuSep.BackColor
        Main.gMenuSideBarColorA = lblMenuSbA.BackColor
        Main.gMenuSideBarColorB = lblMenuSbB.BackColor
        Main.gMenuSelectColorA = lblMenuSelA.BackColor
        Main.gMenuSelectColorB = lblMenuSelB.BackColor
        Main.gMenuSelectColor = lblMenuSel.BackColor
        Main.gMenuHazyIcons = chkHazy.Checked
        Main.gMenuIconShadow = chkShadow.Checked

        ' Settings are persisted before the form closes; Close alone would leave only the
        ' in-memory Main values changed.
        Main.SaveParameters()
        Close()
    End Sub

    ''' <summary>
    ''' Writes fixed values straight to Main without touching the form's fields or controls, then
    ''' saves and closes, so nothing on screen is previewed first.
    ''' </summary>
    Private Sub btnDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDefault.Click
        Main.gBible = gcintTamil
        Main.gBookColor = 0
        Main.gBookForeColor = Color.Black
        Main.gBookBackColor = Color.White
        Main.gEnglishNumberColor = Color.FromArgb(0, 128, 192)
        Main.gEnglishForeColor = Color.FromArgb(0, 64, 128)
        Main.gEnglishBackColor = Color.White
        Main.gTamilNumberColor = Color.FromArgb(0, 128, 128)
        Main.gTamilForeColor = Color.FromArgb(0, 64, 0)
        Main.gTamilBackColor = Color.White
        Main.gEnglishFont = "Georgia"
        Main.gEnglishFontSize = 12
        Main.gTamilFont = "Tamil Bible"
        Main.gTamilFontSize = 12
        Main.gChapterLook = 0
        Main.gBookStyle = Main.BookStyle.bsShort
        Main.gMenuStyle = MenuStyle.MenuStyles.msNormal
        Main.gMenuBackColor = Color.White
        Main.gMenuForeColor = SystemColors.ControlText
        Main.gMenuSeparatorColor = SystemColors.ControlDark
        Main.gMenuSideBarColorA = SystemColors.Control
        Main.gMenuSideBarColorB = SystemColors.Control
        Main.gMenuSelectColorA = SystemColors.Window
        Main.gMenuSelectColorB = SystemColors.Info
        Main.gMenuSelectColor = SystemColors.Highlight
        Main.gMenuHazyIcons = True
        Main.gMenuIconShadow = True

        Main.SaveParameters()
        Close()
    End Sub

    ''' <summary>
    ''' Main is written only by OK and Defaults, so closing here leaves the saved settings as they
    ''' were.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

#End Region

#Region " Form General Methods "

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All controls are filled here rather than in the constructor, so the handlers fired while
        ' filling them see a fully built form.
        SetData()
    End Sub

    ''' <summary>
    ''' Splits the form's client area, not the tab page's, into a 3 by 3 grid and shows one of image
    ''' indexes 1 to 9 in lblEye: top row 7, 8, 9, middle row 4, 5, 6, bottom row 1, 2, 3, from left
    ''' to right. Example: a client area of 300 by 240 gives column edges 100 and 200 and row edges
    ''' 80 and 160, so a point at (250, 50) picks 9.
    ''' </summary>
    Private Sub tpGeneral_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tpGeneral.MouseMove
        Dim intX1, intX2, intY1, intY2 As Integer

        ' The / operator gives a Double that is rounded when stored in an Integer; a width of 301
        ' gives 100.33, stored as 100. A point exactly on an edge, or at 0, matches no branch and
        ' leaves the image as it was.
        intX1 = Me.ClientRectangle.Width / 3
        intY1 = Me.ClientRectangle.Height / 3

        intX2 = intX1 * 2
        intY2 = intY1 * 2

        If (e.X > 0 And e.X < intX1) Then
            If (e.Y > 0 And e.Y < intY1) Then
                lblEye.ImageIndex = 7
            ElseIf (e.Y > intY1 And e.Y < intY2) Then
                lblEye.ImageIndex = 4
            ElseIf (e.Y > intY2) Then
                lblEye.ImageIndex = 1
            End If
        ElseIf (e.X > intX1 And e.X < intX2) Then
            If (e.Y > 0 And e.Y < intY1) Then
                lblEye.ImageIndex = 8
            ElseIf (e.Y > intY1 And e.Y < intY2) Then
                lblEye.ImageIndex = 5
            ElseIf (e.Y > intY2) Then
                lblEye.ImageIndex = 2
            End If
        ElseIf (e.X > intX2) Then
            If (e.Y > 0 And e.Y < intY1) Then
                lblEye.ImageIndex = 9
            ElseIf (e.Y > intY1 And e.Y < intY2) Then
                lblEye.ImageIndex = 6
            ElseIf (e.Y > intY2) Then
                lblEye.ImageIndex = 3
            End If
        End If
    End Sub

    Private Sub tpGeneral_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tpGeneral.MouseDown
        ' Index 10 is shown while a button is held down; MouseUp restores 0, which the move grid
        ' never picks.
        lblEye.ImageIndex = 10
    End Sub

    Private Sub tpGeneral_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tpGeneral.MouseUp
        lblEye.ImageIndex = 0
    End Sub

    ''' <summary>
    ''' Handles both radio buttons, so a switch fires it twice, once for the button being unchecked
    ''' and once for the one being checked; both runs read the same state and reach the same result.
    ''' </summary>
    Private Sub rbBCDefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBCDefault.CheckedChanged, rbBCUser.CheckedChanged
        If rbBCDefault.Checked = True Then
            lblBCBackColor.Enabled = False
            lblBCForeColor.Enabled = False
            btnBCBackColor.Enabled = False
            btnBCForeColor.Enabled = False
        Else
            lblBCBackColor.Enabled = True
            lblBCForeColor.Enabled = True
            btnBCBackColor.Enabled = True
            btnBCForeColor.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Besides enabling or disabling the pickers, this repaints the English swatches, so switching
    ''' to Default shows the fixed colours while the user's colours stay kept in the fields.
    ''' </summary>
    Private Sub rbECUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbECDefault.CheckedChanged, rbECUser.CheckedChanged
        If rbECDefault.Checked = True Then
            lblECNumberColor.Enabled = False
            lblECForeColor.Enabled = False
            lblECBackColor.Enabled = False
            btnECNumberColor.Enabled = False
            btnECBackColor.Enabled = False
            btnECForeColor.Enabled = False
        Else
            lblECNumberColor.Enabled = True
            lblECForeColor.Enabled = True
            lblECBackColor.Enabled = True
            btnECNumberColor.Enabled = True
            btnECBackColor.Enabled = True
            btnECForeColor.Enabled = True
        End If
        SetEnglishChapter()
    End Sub

    Private Sub rbTCUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTCDefault.CheckedChanged, rbTCUser.CheckedChanged
        If rbTCDefault.Checked = True Then
            lblTCNumberColor.Enabled = False
            lblTCForeColor.Enabled = False
            lblTCBackColor.Enabled = False
            btnTCNumberColor.Enabled = False
            btnTCBackColor.Enabled = False
            btnTCForeColor.Enabled = False
        Else
            lblTCNumberColor.Enabled = True
            lblTCForeColor.Enabled = True
            lblTCBackColor.Enabled = True
            btnTCNumberColor.Enabled = True
            btnTCBackColor.Enabled = True
            btnTCForeColor.Enabled = True
        End If
        SetTamilChapter()
    End Sub

    Private Sub btnBCForeColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBCForeColor.Click
        ' The dialog is opened on the current colour; on Cancel the field and the sample are left
        ' as they were.
        cdOptions.Color = mclrBookForeColor
        If cdOptions.ShowDialog = DialogResult.OK Then
            mclrBookForeColor = cdOptions.Color
            ' SetBookColors paints the sample from the fields without checking the radio buttons;
            ' the buttons are only enabled while User is checked.
            SetBookColors()
        End If
    End Sub

    Private Sub btnBCBackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBCBackColor.Click
        cdOptions.Color = mclrBookBackColor
        If cdOptions.ShowDialog = DialogResult.OK Then
            mclrBookBackColor = cdOptions.Color
            SetBookColors()
        End If
    End Sub

    Private Sub btnTCNumberColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTCNumberColor.Click
        cdOptions.Color = mclrTamilNumberColor
        If cdOptions.ShowDialog = DialogResult.OK Then
            mclrTamilNumberColor = cdOptions.Color
            ' Only the swatches are repainted; the RTF preview keeps its old colours until
            ' ShowSample runs again.
            SetTamilChapter()
        End If
    End Sub

    Private Sub btnTCForeColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTCForeColor.Click
        cdOptions.Color = mclrTamilForeColor
        If cdOptions.ShowDialog = DialogResult.OK Then
            mclrTamilForeColor = cdOptions.Color
            SetTamilChapter()
        End If
    End Sub

    Private Sub btnTCBackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTCBackColor.Click
        cdOptions.Color = mclrTamilBackColor
        If cdOptions.ShowDialog = DialogResult.OK Then
            mclrTamilBackColor = cdOptions.Color
            SetTamilChapter()
        End If
    End Sub

    Private Sub btnECNumberColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnECNumberColor.Click
        cdOptions.Color = mclrEnglishNumberColor
        If cdOptions.ShowDialog = DialogResult.OK Then
            mclrEnglishNumberColor = cdOptions.Color
            SetEnglishChapter()
        End If
    End Sub

    Private Sub btnECForeColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnECForeColor.Click
        cdOptions.Color = mclrEnglishForeColor
        If cdOptions.ShowDialog = DialogResult.OK Then
            mclrEnglishForeColor = cdOptions.Color
            SetEnglishChapter()
        End If
    End Sub

    Private Sub btnECBackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnECBackColor.Click
        cdOptions.Color = mclrEnglishBackColor
        If cdOptions.ShowDialog = DialogResult.OK Then
            mclrEnglishBackColor = cdOptions.Color
            SetEnglishChapter()
        End If
    End Sub

    Private Sub btnEnglishFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnglishFont.Click
        ' The dialog is opened on the current face and size; on OK the Single size is rounded into
        ' the Byte, so 11.25 becomes 11.
        fdOptions.Font = New Font(mstrEnglishFont, mbytEnglishFontSize, FontStyle.Regular)
        If fdOptions.ShowDialog = DialogResult.OK Then
            mstrEnglishFont = fdOptions.Font.Name
            mbytEnglishFontSize = fdOptions.Font.Size
            ' SetLangFont rebuilds both font samples, so one call covers either language.
            SetLangFont()
        End If
    End Sub

    Private Sub btnTamilFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTamilFont.Click
        fdOptions.Font = New Font(mstrTamilFont, mbytTamilFontSize, FontStyle.Regular)
        If fdOptions.ShowDialog = DialogResult.OK Then
            mstrTamilFont = fdOptions.Font.Name
            mbytTamilFontSize = fdOptions.Font.Size
            SetLangFont()
        End If
    End Sub

    Private Sub cboChapterLook_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboChapterLook.SelectedIndexChanged
        ' Clearing the item list in SetData sets the index to -1 and fires this event; the guard
        ' keeps that -1 out of the Byte field.
        If cboChapterLook.SelectedIndex > -1 Then
            mbytChapterLook = cboChapterLook.SelectedIndex
            ShowSample()
        End If
    End Sub

#End Region

#Region " Data Methods "

    ''' <summary>
    ''' The order of calls matters: the items must exist before indexes are set, SetLocal must fill
    ''' the fields before LoadParam and ShowSample read them, and the menu swatch labels must be
    ''' loaded before SetUserSchemes copies them.
    ''' </summary>
    Private Sub SetData()
        Dim bytI As Byte

        With cboBible.Items
            .Clear()
            .Add("English Bible")
            .Add("Tamil Bible")
            .Add("Compare")
        End With
        ' A placeholder selection; LoadParam replaces it with the saved Bible.
        cboBible.SelectedIndex = 0

        SetLocal()

        LoadParam()

        cboChapterLook.Items.Clear()
        ' Ten looks, numbered 1 to 10 for display, matching the cases 0 to 9 in ShowSample.
        For bytI = 0 To 9
            cboChapterLook.Items.Add("Style #" & CStr(bytI + 1))
        Next
        ' Because the list was just refilled, this change fires
        ' cboChapterLook_SelectedIndexChanged and a preview.
        cboChapterLook.SelectedIndex = mbytChapterLook

        ' Renders the preview directly as well, so it does not rely on the change event having
        ' fired.
        ShowSample()

        'menus

        With cboMenuStyle.Items
            .Clear()
            .Add("Normal")
            .Add("Blue")
            .Add("Olive")
            .Add("Silver")
            .Add("Modern #1")
            .Add("Modern #2")
            .Add("Modern #3")
            .Add("Modern #4")
            .Add("Modern #5")
            .Add("User")
        End With
        ' Selecting a style here fires cboMenuStyle_SelectedIndexChanged. For index 9 that pushes
        ' the designer's swatch colours into mclsMs, so the saved colours, which reach the labels
        ' only in the lines below, are pushed again after them. gMenuStyle must be 0 to 9, or
        ' SelectedIndex throws.
        cboMenuStyle.SelectedIndex = Main.gMenuStyle

        lblMenuBg.BackColor = Main.gMenuBackColor
        lblMenuFg.BackColor = Main.gMenuForeColor
        lblMenuSep.BackColor = Main.gMenuSeparatorColor
        lblMenuSbA.BackColor = Main.gMenuSideBarColorA
        lblMenuSbB.BackColor = Main.gMenuSideBarColorB
        lblMenuSelA.BackColor = Main.gMenuSelectColorA
        lblMenuSelB.BackColor = Main.gMenuSelectColorB
        lblMenuSel.BackColor = Main.gMenuSelectColor
        ' If these values differ from the designer's, the checkbox handlers fire and call
        ' SetUserSchemes, copying the just-loaded label colours into mclsMs.
        chkHazy.Checked = Main.gMenuHazyIcons
        chkShadow.Checked = Main.gMenuIconShadow
        ' Needed because the change event at the SelectedIndex line ran before the saved colours
        ' reached the labels.
        If cboMenuStyle.SelectedIndex = 9 Then SetUserSchemes()
    End Sub

    Private Sub SetLocal()
        ' Copies one value per field, so the form edits its own copies and not Main's.
        mbytBible = Main.gBible
        mbytBookColor = Main.gBookColor
        mclrBookForeColor = Main.gBookForeColor
        mclrBookBackColor = Main.gBookBackColor
        mclrEnglishNumberColor = Main.gEnglishNumberColor
        mclrEnglishForeColor = Main.gEnglishForeColor
        mclrEnglishBackColor = Main.gEnglishBackColor
        mclrTamilNumberColor = Main.gTamilNumberColor
        mclrTamilForeColor = Main.gTamilForeColor
        mclrTamilBackColor = Main.gTamilBackColor
        mstrEnglishFont = Main.gEnglishFont
        mbytEnglishFontSize = Main.gEnglishFontSize
        mstrTamilFont = Main.gTamilFont
        mbytTamilFontSize = Main.gTamilFontSize
        mbytChapterLook = Main.gChapterLook
        mbsBookStyle = Main.gBookStyle
    End Sub

    Private Sub LoadParam()
        ' gBible must be 1 to 3; any other value gives an index outside the three items and the
        ' assignment throws.
        cboBible.SelectedIndex = Main.gBible - 1
        ' Setting a radio button fires rbBCDefault_CheckedChanged, which enables or disables the
        ' book colour pickers to match.
        SetBookColor()
        SetEnglishChapter()
        SetTamilChapter()
        ' Must come after the two chapter calls, because the font samples copy their colours from
        ' the chapter swatch labels those calls paint.
        SetLangFont()
        ' Only rbLong is set; any style other than long just leaves it unchecked.
        rbLong.Checked = (mbsBookStyle = Main.BookStyle.bsLong)
    End Sub

    Private Sub SetBookColor()
        ' Default paints the same black-on-white that btnOK_Click stores for gBookColor 0.
        If mbytBookColor = 0 Then
            rbBCDefault.Checked = True
            With lblBCSample
                .BackColor = Color.White
                .ForeColor = Color.Black
            End With
        Else
            rbBCUser.Checked = True
            With lblBCSample
                .BackColor = mclrBookBackColor
                .ForeColor = mclrBookForeColor
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unlike SetBookColor, this neither checks nor changes the radio buttons; it paints the sample
    ''' from the fields as they are.
    ''' </summary>
    Private Sub SetBookColors()
        With lblBCSample
            .BackColor = mclrBookBackColor
            .ForeColor = mclrBookForeColor
        End With
    End Sub

    ''' <summary>
    ''' Reads the radio button rather than a field, so the swatches follow whatever is checked at
    ''' the moment of the call.
    ''' </summary>
    Private Sub SetEnglishChapter()
        If rbECDefault.Checked = True Then
            lblECNumberSample.BackColor = Color.FromArgb(0, 128, 192)
            lblECForeColorSample.BackColor = Color.FromArgb(0, 64, 128)
            lblECBackColorSample.BackColor = Color.White
        Else
            lblECNumberSample.BackColor = mclrEnglishNumberColor
            lblECForeColorSample.BackColor = mclrEnglishForeColor
            lblECBackColorSample.BackColor = mclrEnglishBackColor
        End If
    End Sub

    Private Sub SetTamilChapter()
        If rbTCDefault.Checked = True Then
            lblTCNumberSample.BackColor = Color.FromArgb(0, 128, 128)
            lblTCForeColorSample.BackColor = Color.FromArgb(0, 64, 0)
            lblTCBackColorSample.BackColor = Color.White
        Else
            lblTCNumberSample.BackColor = mclrTamilNumberColor
            lblTCForeColorSample.BackColor = mclrTamilForeColor
            lblTCBackColorSample.BackColor = mclrTamilBackColor
        End If
    End Sub

    ''' <summary>
    ''' Builds a font sample for each language in the chosen face and size, coloured like the
    ''' matching chapter swatches as they stand at the moment of the call.
    ''' </summary>
    Private Sub SetLangFont()
        Dim fntEnglish As Font
        Dim fntTamil As Font

        'setting font
        fntEnglish = New Font(mstrEnglishFont, mbytEnglishFontSize, FontStyle.Regular)
        fntTamil = New Font(mstrTamilFont, mbytTamilFontSize, FontStyle.Regular)
        With lblEnglishFont
            .BackColor = lblECBackColorSample.BackColor
            .ForeColor = lblECForeColorSample.BackColor
            .Font = fntEnglish
        End With
        With lblTamilFont
            .BackColor = lblTCBackColorSample.BackColor
            .ForeColor = lblTCForeColorSample.BackColor
            .Font = fntTamil
        End With
    End Sub

    Private Sub ShowSample()
        Dim sb As New Text.StringBuilder
        Dim hdr As String
        ' The font table maps f0 to the Tamil font and f1 to the English font. In the colour table
        ' the empty entry before the first semicolon is cf0 (auto), and the body refers to the
        ' three appended colours as cf1 (Tamil number), cf2 (Tamil text) and cf3 (English text).
        hdr = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033\deflangfe1033{\fonttbl" & _
           "{\f0\fnil\fprq2\fcharset0 " & mstrTamilFont & ";}" & _
           "{\f1\froman\fprq2\fcharset0 " & mstrEnglishFont & ";}" & _
           "{\f2\fswiss\fcharset0 Arial;}{\f3\froman\fprq2\fcharset0 Times New Roman;}}" & _
           "{\colortbl;" & Main.GetRTFColor(mclrTamilNumberColor) & Main.GetRTFColor(mclrTamilForeColor) & Main.GetRTFColor(mclrEnglishForeColor) & "}" & _
           "\viewkind4\uc1\pard"
        Select Case mbytChapterLook
            Case 0 : hdr = hdr & "\fi-300\li360"
            Case 1 : hdr = hdr & "\fi-300\li360"
            Case 2 : hdr = hdr & "\fi-300\li360"
            Case 3 : hdr = hdr & "\fi10\li100"
            Case 4 : hdr = hdr & "\fi10\li100"
            Case 5 : hdr = hdr & "\fi-300\li360"
            Case 6 : hdr = hdr & "\fi-300\li360"
            Case 7 : hdr = hdr & "\fi-300\li360"
            Case 8 : hdr = hdr & "\fi10\li100"
            Case 9 : hdr = hdr & "\fi10\li100"
        End Select
        ' Adds 100 twips of space before each paragraph.
        hdr = hdr & "\adjustright\sb100"

        sb.Append(hdr)
        Dim strTam, strEng, strBSh, strBLo As String
        Dim bytVerse As Byte

        ' bsNone leaves the reference strings empty, so the looks that print a reference show only
        ' the verse number.
        Select Case mbsBookStyle
            Case Main.BookStyle.bsNone : strBSh = "" : strBLo = ""
            Case Main.BookStyle.bsShort : strBSh = "Vrh 53:" : strBLo = "Isa 53:"
            Case Main.BookStyle.bsLong : strBSh = "Vrhah 53:" : strBLo = "Isaiah 53:"
        End Select

        strBSh = Main.FixStr(strBSh)
        strBLo = Main.FixStr(strBLo)

        ' Both verse strings pass through Main.FixStr before they are put into the RTF.
        strTam = Main.FixStr("ek;Kila kPWjy;fspdpkpj;jk; mth; fhag;gl;L> ek;Kila mf;fpukq;fspdpkpj;jk; mth; nehWf;fg;gl;lhh;> ekf;Fr; rkhjhdj;ij cz;Lgz;Zk; Mf;fpid mth;Nky; te;jJ> mtUila jOk;Gfshy; FzkhfpNwhk;.")
        strEng = Main.FixStr("But he was wounded for our transgressions, he was bruised for our iniquities: the chastisement of our peace was upon him; and with his stripes we are healed.")

        ' A fixed sample verse number, shown with the reference in every look.
        bytVerse = 5
        Select Case mbytChapterLook
            Case 0
                ' Look 0 prints "5. " before the Tamil text, and the English line is padded with
                ' three spaces, which is the width of "5. ".
                sb.Append("\cf1\f0 " & bytVerse.ToString & ". \cf2" & strTam & "\par")
                sb.Append(Space(3) & "\cf3\f1 " & strEng & "\par")
            Case 1
                sb.Append("\cf1\f0 " & strBSh & bytVerse.ToString & " \cf2" & strTam & "\par")
                ' The padding takes the reference's length, so the English line starts about where
                ' the Tamil text does; look 2 adds one for the opening bracket.
                sb.Append(Space(strBSh.Length) & "\cf3\f1 " & strEng & "\par")
            Case 2
                sb.Append("\cf1\f0 (" & strBSh & bytVerse.ToString & ") \cf2" & strTam & "\par")
                sb.Append(Space(strBSh.Length + 1) & "\cf3\f1 " & strEng & "\par")
            Case 3
                sb.Append("\cf2\f0 " & strTam & "\par")
                ' Looks 3 and 4 print the reference after the English text instead of before the
                ' Tamil.
                sb.Append("\cf3\f1 " & strEng & "\cf1\f0  " & strBSh & bytVerse.ToString & "\par")
            Case 4
                sb.Append("\cf2\f0 " & strTam & "\par")
                sb.Append("\cf3\f1 " & strEng & "\cf1\f0  (" & strBSh & bytVerse.ToString & ")\par")
            Case 5
                ' Looks 5 to 9 give the reference a paragraph of its own above the verse; 5 to 7
                ' repeat the verse number before the Tamil text and indent the English by three
                ' spaces.
                sb.Append("\cf1\f0 " & strBSh & bytVerse.ToString & " \par " & bytVerse.ToString & ". \cf2 " & strTam & "\par")
                sb.Append(Space(3) & "\cf3\f1 " & strEng & "\par")
            Case 6
                sb.Append("\cf1\f0 (" & strBSh & bytVerse.ToString & ") \par(" & bytVerse.ToString & ") \cf2 " & strTam & "\par")
                sb.Append(Space(3) & "\cf3\f1 " & strEng & "\par")
            Case 7
                sb.Append("\cf1\f0 " & strBSh & bytVerse.ToString & " \par(" & bytVerse.ToString & ") \cf2 " & strTam & "\par")
                sb.Append(Space(3) & "\cf3\f1 " & strEng & "\par")
            Case 8
                sb.Append("\cf1\f0 " & strBSh & bytVerse.ToString & " \par\cf2 " & strTam & "\par")
                sb.Append("\cf3\f1 " & strEng & "\par")
            Case 9
                sb.Append("\cf1\f0 (" & strBSh & bytVerse.ToString & ") \par\cf2 " & strTam & "\par")
                sb.Append("\cf3\f1 " & strEng & "\par")
        End Select
        ' Ends the indented paragraph, resets to the auto colour and English font, and closes the
        ' document group opened in the header.
        sb.Append("\par\pard\cf0\f1\par}")

        rtfPreview.Rtf = sb.ToString

        ' Puts the caret at the start so the preview shows from its first line.
        rtfPreview.SelectionStart = 0
    End Sub

#End Region

#Region " Menu Sample "

    Private Sub cboMenuStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMenuStyle.SelectedIndexChanged
        ' Index 9 is the User entry: only then are the swatch pickers enabled and their colours
        ' pushed into mclsMs.
        If cboMenuStyle.SelectedIndex = 9 Then
            SetUserMenuEdit(True)
            SetUserSchemes()
        Else
            SetUserMenuEdit(False)
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables every control in gbUser; the two lines after the loop then win over it,
    ''' keeping the sample label always usable and the menu font button always off.
    ''' </summary>
    Private Sub SetUserMenuEdit(ByVal blnFlag As Boolean)
        Dim ctlX As Control

        For Each ctlX In gbUser.Controls
            ctlX.Enabled = blnFlag
        Next

        lblSample.Enabled = True
        btnMenuFont.Enabled = False
    End Sub

    Private Sub lblSample_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSample.MouseDown
        If e.Button = MouseButtons.Right Then
            ' The style is taken from the combo just before showing, so the sample follows the
            ' current choice even before OK.
            mclsMs.Style = CType(cboMenuStyle.SelectedIndex, MenuStyle.MenuStyles)
            cmSample.Show(lblSample, New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Owner-draw handler for every item of the sample menu: image 0 for the first item, 1 for
    ''' items 2 to 4, 2 for item 5, and no image for the two separators.
    ''' </summary>
    Private Sub DrawMenus(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles miPraise2.DrawItem, miPraise1.DrawItem, miPraise3.DrawItem, miPraise4.DrawItem, miPraise5.DrawItem, miSep0.DrawItem, miSep1.DrawItem
        If sender Is miPraise1 Then
            mclsMs.DrawMenuItem(sender, e, ilIcons.Images(0))
        ElseIf sender Is miPraise2 Or sender Is miPraise3 Or sender Is miPraise4 Then
            mclsMs.DrawMenuItem(sender, e, ilIcons.Images(1))
        ElseIf sender Is miPraise5 Then
            mclsMs.DrawMenuItem(sender, e, ilIcons.Images(2))
        Else
            mclsMs.DrawMenuItem(sender, e, Nothing)
        End If
    End Sub

    Private Sub MeasureItems(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles miPraise5.MeasureItem, miPraise4.MeasureItem, miPraise3.MeasureItem, miPraise2.MeasureItem, miPraise1.MeasureItem, miSep1.MeasureItem, miSep0.MeasureItem
        ' Item sizes come from the same renderer that draws them, so the two stay consistent.
        mclsMs.MeasureMenuItem(sender, e)
    End Sub

    Private Sub btnBg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBg.Click
        ' Unlike the chapter pickers, this dialog is not set to the swatch's colour first, so it
        ' opens on whatever colour it last held.
        If cdOptions.ShowDialog = DialogResult.OK Then
            lblMenuBg.BackColor = cdOptions.Color
            ' The label's BackColor is the stored value; SetUserSchemes then copies all the
            ' swatches into mclsMs for the sample menu.
            SetUserSchemes()
        End If
    End Sub

    Private Sub btnFg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFg.Click
        If cdOptions.ShowDialog = DialogResult.OK Then
            lblMenuFg.BackColor = cdOptions.Color
            SetUserSchemes()
        End If
    End Sub

    Private Sub btnSep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSep.Click
        If cdOptions.ShowDialog = DialogResult.OK Then
            lblMenuSep.BackColor = cdOptions.Color
            SetUserSchemes()
        End If
    End Sub

    Private Sub btnSbA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSbA.Click
        If cdOptions.ShowDialog = DialogResult.OK Then
            lblMenuSbA.BackColor = cdOptions.Color
            SetUserSchemes()
        End If
    End Sub

    Private Sub btnSbB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSbB.Click
        If cdOptions.ShowDialog = DialogResult.OK Then
            lblMenuSbB.BackColor = cdOptions.Color
            SetUserSchemes()
        End If
    End Sub

    Private Sub btnSelA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelA.Click
        If cdOptions.ShowDialog = DialogResult.OK Then
            lblMenuSelA.BackColor = cdOptions.Color
            SetUserSchemes()
        End If
    End Sub

    Private Sub btnSelB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelB.Click
        If cdOptions.ShowDialog = DialogResult.OK Then
            lblMenuSelB.BackColor = cdOptions.Color
            SetUserSchemes()
        End If
    End Sub

    Private Sub btnSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSel.Click
        If cdOptions.ShowDialog = DialogResult.OK Then
            lblMenuSel.BackColor = cdOptions.Color
            SetUserSchemes()
        End If
    End Sub

    Private Sub chkHazy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHazy.CheckedChanged
        If chkHazy.Checked = True Then
            ' SetUserSchemes below sets this flag again from the checkbox, so the result is the
            ' same either way.
            mclsMs.DrawHazyIcons = True
        Else
            mclsMs.DrawHazyIcons = False
        End If
        SetUserSchemes()
    End Sub

    Private Sub chkShadow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShadow.CheckedChanged
        If chkShadow.Checked = True Then
            mclsMs.DrawIconShadow = True
        Else
            mclsMs.DrawIconShadow = False
        End If
        SetUserSchemes()
    End Sub

    Private Sub btnMenuFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuFont.Click
        If fdOptions.ShowDialog = DialogResult.OK Then
            ' btnMenuFont is disabled by SetUserMenuEdit, and the chosen font goes only to mclsMs;
            ' btnOK_Click saves no menu font.
            mclsMs.Font = fdOptions.Font
            SetUserSchemes()
        End If
    End Sub

    ''' <summary>
    ''' Copies all eight swatch colours and both checkbox flags into mclsMs, so the sample menu
    ''' reflects the User scheme's current state; the checkbox handlers run it whatever style is
    ''' selected.
    ''' </summary>
    Private Sub SetUserSchemes()
        mclsMs.BackColor = lblMenuBg.BackColor
        mclsMs.ForeColor = lblMenuFg.BackColor
        mclsMs.SeparatorColor = lblMenuSep.BackColor
        mclsMs.SideBarColorA = lblMenuSbA.BackColor
        mclsMs.SideBarColorB = lblMenuSbB.BackColor
        mclsMs.SelectColorA = lblMenuSelA.BackColor
        mclsMs.SelectColorB = lblMenuSelB.BackColor
        mclsMs.SelectColor = lblMenuSel.BackColor
        If chkHazy.Checked = True Then
            mclsMs.DrawHazyIcons = True
        Else
            mclsMs.DrawHazyIcons = False
        End If
        If chkShadow.Checked = True Then
            mclsMs.DrawIconShadow = True
        Else
            mclsMs.DrawIconShadow = False
        End If
    End Sub

#End Region

End Class
End Namespace
