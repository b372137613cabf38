Imports System.IO

''' <summary>Jobs that end outside the program: files, the printer, the browser and help.</summary>
Public Class OutsideTests
    <Fact>
    Public Sub ExportSavesTheReaderAsRtfOrText()
        TestProgram.OpenChapter("20:3")
        ' A new folder named with a GUID on every run keeps files from earlier exports from
        ' satisfying the checks.
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "export-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        For Each strName As String In New String() {"chapter.rtf", "chapter.txt"}
            Dim strFile As String = Path.Combine(strDir, strName)
            ' The same export command and save dialog are used for both files, so the name given
            ' decides the format: the .rtf file must hold RTF and the .txt file plain text.
            Ui.WhenOpen("DialogForm", Sub(frm) SaveAs(frm, strFile))
            Ui.Run(Sub() gApp.mnuFile_Export.PerformClick())
        Next
        Assert.StartsWith("{\rtf", File.ReadAllText(Path.Combine(strDir, "chapter.rtf")))
        ' Line breaks are stripped on both sides because the reader's text breaks lines with LF
        ' alone while the saved file may use CR LF.
        Assert.Equal(ReaderText().Replace(vbLf, ""), File.ReadAllText(Path.Combine(strDir, "chapter.txt")).Replace(vbCr, "").Replace(vbLf, ""))
    End Sub

    <Fact>
    Public Sub PageSetupKeepsTheChosenOrientation()
        TestProgram.Start()
        ' Landscape is chosen and OK pressed inside the page setup dialog; the choice must then be
        ' on the document's default page settings.
        Ui.WhenOpen("DialogForm", Sub(frm)
                                      DirectCast(Ui.Field(gApp.psDlg, "radio_landscape"), RadioButton).Checked = True
                                      DirectCast(Ui.Field(gApp.psDlg, "button_ok"), Button).PerformClick()
                                  End Sub)
        Ui.Run(Sub() gApp.mnuFile_PageSetup.PerformClick())
        Assert.True(Ui.Get(Function() gApp.pDoc.DefaultPageSettings.Landscape))
        ' Portrait is put back so the print tests that follow are not affected.
        Ui.Run(Sub() gApp.pDoc.DefaultPageSettings.Landscape = False)
    End Sub

    <Fact>
    Public Sub PrintPreviewShowsTheChapterPaged()
        TestProgram.OpenChapter("20:5")
        ' Starting at -1 makes the assertion fail as well if the preview callback never ran.
        Dim intPages As Integer = -1
        Ui.WhenOpen("PrintPreviewDialog", Sub(frm)
                                              Dim ppc As PrintPreviewControl = gApp.ppDlg.PrintPreviewControl
                                              ' Refresh is called before the page list is counted,
                                              ' and chapter 20:5 must fit on exactly one page.
                                              ppc.Refresh()
                                              intPages = DirectCast(Ui.Field(ppc, "page_infos"), Array).Length
                                              frm.Close()
                                          End Sub)
        Ui.Run(Sub() gApp.mnuFile_PrintPreview.PerformClick())
        Assert.Equal(1, intPages)
    End Sub

    <Fact>
    Public Sub PrintMakesAPdfOnThePrinter()
        TestProgram.OpenChapter("20:6")
        Dim strPdfDir As String = Environment.GetEnvironmentVariable("PDF_DIR")
        ' PDFs already in the folder are counted first so that only a file made by this print can
        ' pass; a folder that does not exist yet counts as zero.
        Dim intBefore As Integer = If(Directory.Exists(strPdfDir), Directory.GetFiles(strPdfDir, "*.pdf").Length, 0)
        ' Mono's preview dialog leaves the document on its preview controller; a fresh start has
        ' the default one.
        Ui.Run(Sub() gApp.pDoc.PrintController = New Printing.PrintDocument().PrintController)
        ' The print dialog is accepted through its accept button.
        Ui.WhenOpen("DialogForm", Sub(frm) DirectCast(Ui.Field(gApp.pDlg, "accept_button"), Button).PerformClick())
        Ui.Run(Sub() gApp.mnuFile_Print.PerformClick())
        ' The PDF may appear only after the click has returned, so the folder is polled up to 100
        ' times, 200 ms apart, for about 20 seconds in all.
        For i As Integer = 1 To 100
            If Directory.Exists(strPdfDir) AndAlso Directory.GetFiles(strPdfDir, "*.pdf").Length > intBefore Then Exit For
            Threading.Thread.Sleep(200)
        Next
        Assert.True(Directory.GetFiles(strPdfDir, "*.pdf").Length > intBefore)
    End Sub

    <Fact>
    Public Sub FormatRangePagesALongReaderWithoutLosingText()
        TestProgram.Start()
        Dim controller As New Printing.PreviewPrintController
        Ui.Run(Sub()
                   Dim strOld As String = gApp.rtfChapter.Rtf
                   ' 150 short lines joined with LF make a reader far longer than one page.
                   gApp.rtfChapter.Text = String.Join(vbLf, Enumerable.Range(1, 150).Select(Function(n) "Line " & n & " of a long reader"))
                   Dim intPrinted As Integer = 0
                   ' The handler reads m_nFirstCharOnPage on each printed page, and the last value
                   ' read must equal the whole text length, so every character landed on some
                   ' page.
                   Dim handler As Printing.PrintPageEventHandler = Sub(s, e) intPrinted = CInt(Ui.Field(gApp, "m_nFirstCharOnPage"))
                   AddHandler gApp.pDoc.PrintPage, handler
                   ' A preview controller draws the pages in memory instead of sending them to a
                   ' printer, and it keeps them for the page count below.
                   gApp.pDoc.PrintController = controller
                   gApp.pDoc.Print()
                   RemoveHandler gApp.pDoc.PrintPage, handler
                   Assert.Equal(gApp.rtfChapter.TextLength, intPrinted)
                   ' The original RTF is put back so later tests see the chapter they opened.
                   gApp.rtfChapter.Rtf = strOld
               End Sub)
        ' More than one preview page shows that the long text really was split.
        Assert.True(controller.GetPreviewPageInfo().Length > 1)
    End Sub

    <Fact>
    Public Sub HelpMenuOpensTheHelpFileAndTheAddressesOutside()
        TestProgram.Start()
        Ui.Run(Sub()
                   ' The four Help commands each hand a target to the system; the log named by
                   ' OPENED_LOG must end up listing the help file and each web address.
                   gApp.mnuHelp_HelpTopics.PerformClick()
                   gApp.mnuHelp_Home.PerformClick()
                   gApp.mnuHelp_Download.PerformClick()
                   gApp.mnuHelp_Online.PerformClick()
               End Sub)
        WaitOpened("Bible.chm", "https://www.scripture-reader.example", "https://www.scripture-reader.example/download-page", "https://www.verses-online.example")
    End Sub

    <Fact>
    Public Sub AboutFillsTheInfoTabAndOpensItsLinksOutside()
        TestProgram.Start()
        Dim strUser As String = Nothing
        Dim strMem As String = Nothing
        Ui.WhenOpen("frmAbout", Sub(frm)
                                    Dim fAbout As frmAbout = DirectCast(frm, frmAbout)
                                    ' Tab 4 holds the send button and tab 5 the info labels, which
                                    ' are read while the form is still open.
                                    fAbout.tabAbout.SelectedIndex = 4
                                    fAbout.btnSend.PerformClick()
                                    fAbout.tabAbout.SelectedIndex = 5
                                    strUser = fAbout.lblI_User.Text
                                    strMem = fAbout.lblI_Mem.Text
                                    ' Escape is sent last, after the labels have been read and the
                                    ' home link clicked.
                                    Ui.Raise(fAbout.llTC_Home, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(fAbout.llTC_Home.Links(0)))
                                    Ui.Raise(fAbout, "OnKeyDown", New KeyEventArgs(Keys.Escape))
                                End Sub)
        Ui.Run(Sub() gApp.mnuHelp_About.PerformClick())
        Assert.Equal("User Name : " & Environment.UserName, strUser)
        ' Memory is shown in kilobytes, starting with a non-zero digit and allowing thousands
        ' commas.
        Assert.Matches("^Memory used by this program : [1-9][0-9,]* KB$", strMem)
        WaitOpened("mailto:feedback@lampstand.example", "https://www.lampstand.example")
    End Sub

    <Fact>
    Public Sub KeyboardLayoutOpensOnceAndEscapeClosesIt()
        TestProgram.Start()
        Ui.Run(Sub()
                   gApp.mnuHelp_Keyboard.PerformClick()
                   ' The layout is opened from the Help menu and then again from the toolbar
                   ' button, yet only one window may exist.
                   Ui.Raise(gApp.tbrMain, "OnButtonClick", New ToolBarButtonClickEventArgs(gApp.btnKb))
                   Assert.Equal(1, Application.OpenForms.OfType(Of frmKeyboard)().Count())
                   ' Character 27 is Escape, and pressing it must close the window and clear
                   ' gblnKb.
                   Ui.Raise(Ui.OpenForm(Of frmKeyboard)(), "OnKeyPress", New KeyPressEventArgs(Chr(27)))
                   Assert.Null(Ui.OpenForm(Of frmKeyboard)())
                   Assert.False(gblnKb)
               End Sub)
    End Sub

    ''' <summary>
    ''' Polls the log up to 100 times, 100 ms apart, until every target ends some line. It then
    ''' asserts each target on its own, so a timeout reports which target never appeared.
    ''' </summary>
    Private Shared Sub WaitOpened(ParamArray ByVal targets() As String)
        Dim strLog As String = Environment.GetEnvironmentVariable("OPENED_LOG")
        For i As Integer = 1 To 100
            If File.Exists(strLog) AndAlso targets.All(Function(t) File.ReadAllLines(strLog).Any(Function(l) l.EndsWith(t))) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Dim astrOpened() As String = File.ReadAllLines(strLog)
        For Each strTarget As String In targets
            Assert.Contains(astrOpened, Function(l) l.EndsWith(strTarget))
        Next
    End Sub

    Private Shared Sub SaveAs(ByVal frm As Form, ByVal strFile As String)
        ' Types the full path into the dialog's file name box and presses its save button.
        DirectCast(Ui.Field(gApp.sfdRTF, "fileNameComboBox"), ComboBox).Text = strFile
        DirectCast(Ui.Field(gApp.sfdRTF, "openSaveButton"), Button).PerformClick()
    End Sub
End Class
