Namespace Bible
Partial Public Class frmBible
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBible))
        Me.mnuMain = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuFile_Export = New System.Windows.Forms.MenuItem
        Me.mnuFile_Sep00 = New System.Windows.Forms.MenuItem
        Me.mnuFile_PageSetup = New System.Windows.Forms.MenuItem
        Me.mnuFile_PrintPreview = New System.Windows.Forms.MenuItem
        Me.mnuFile_Print = New System.Windows.Forms.MenuItem
        Me.mnuFile_Sep01 = New System.Windows.Forms.MenuItem
        Me.mnuFile_Exit = New System.Windows.Forms.MenuItem
        Me.mnuEdit = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Cut = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Copy = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Paste = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Sep00 = New System.Windows.Forms.MenuItem
        Me.mnuEdit_SelectAll = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Sep01 = New System.Windows.Forms.MenuItem
        Me.mnuEdit_Find = New System.Windows.Forms.MenuItem
        Me.mnuEdit_FindNext = New System.Windows.Forms.MenuItem
        Me.mnuBible = New System.Windows.Forms.MenuItem
        Me.mnuBible_Search = New System.Windows.Forms.MenuItem
        Me.mnuBible_VerseList = New System.Windows.Forms.MenuItem
        Me.mnuBible_Sep00 = New System.Windows.Forms.MenuItem
        Me.mnuBible_PreviousBook = New System.Windows.Forms.MenuItem
        Me.mnuBible_NextBook = New System.Windows.Forms.MenuItem
        Me.mnuBible_Sep01 = New System.Windows.Forms.MenuItem
        Me.mnuBible_PreviousChapter = New System.Windows.Forms.MenuItem
        Me.mnuBible_NextChapter = New System.Windows.Forms.MenuItem
        Me.mnuBible_Sep02 = New System.Windows.Forms.MenuItem
        Me.mnuBible_SearchResult = New System.Windows.Forms.MenuItem
        Me.mnuBible_SearchResult_Show = New System.Windows.Forms.MenuItem
        Me.mnuBible_SearchResult_Clear = New System.Windows.Forms.MenuItem
        Me.mnuBible_SearchResult_Sep00 = New System.Windows.Forms.MenuItem
        Me.mnuBible_SearchResult_Previous = New System.Windows.Forms.MenuItem
        Me.mnuBible_SearchResult_Next = New System.Windows.Forms.MenuItem
        Me.mnuBible_Sep03 = New System.Windows.Forms.MenuItem
        Me.mnuBible_Bookmarks = New System.Windows.Forms.MenuItem
        Me.mnuBible_Bookmark1 = New System.Windows.Forms.MenuItem
        Me.mnuBible_Bookmark2 = New System.Windows.Forms.MenuItem
        Me.mnuBible_Bookmark3 = New System.Windows.Forms.MenuItem
        Me.mnuBible_Bookmark4 = New System.Windows.Forms.MenuItem
        Me.mnuBible_Bookmark5 = New System.Windows.Forms.MenuItem
        Me.mnuBible_Bookmark6 = New System.Windows.Forms.MenuItem
        Me.mnuBible_Bookmark7 = New System.Windows.Forms.MenuItem
        Me.mnuBible_Bookmark8 = New System.Windows.Forms.MenuItem
        Me.mnuBible_Bookmark9 = New System.Windows.Forms.MenuItem
        Me.mnuBible_Bookmark10 = New System.Windows.Forms.MenuItem
        Me.mnuBible_Bookmark11 = New System.Windows.Forms.MenuItem
        Me.mnuBible_Bookmark12 = New System.Windows.Forms.MenuItem
        Me.mnuBible_Bookmarks_Sep00 = New System.Windows.Forms.MenuItem
        Me.mnuBible_Bookmarks_Clear = New System.Windows.Forms.MenuItem
        Me.mnuView = New System.Windows.Forms.MenuItem
        Me.mnuView_BooksAndChapters = New System.Windows.Forms.MenuItem
        Me.mnuView_Sep00 = New System.Windows.Forms.MenuItem
        Me.mnuView_CollapseAll = New System.Windows.Forms.MenuItem
        Me.mnuView_ExpandAll = New System.Windows.Forms.MenuItem
        Me.mnuView_Sep01 = New System.Windows.Forms.MenuItem
        Me.mnuView_CollapseSelected = New System.Windows.Forms.MenuItem
        Me.mnuView_ExpandSelected = New System.Windows.Forms.MenuItem
        Me.mnuTools = New System.Windows.Forms.MenuItem
        Me.mnuTools_Options = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuHelp_HelpTopics = New System.Windows.Forms.MenuItem
        Me.mnuHelp_Keyboard = New System.Windows.Forms.MenuItem
        Me.mnuHelp_Sep00 = New System.Windows.Forms.MenuItem
        Me.mnuHelp_Home = New System.Windows.Forms.MenuItem
        Me.mnuHelp_Download = New System.Windows.Forms.MenuItem
        Me.mnuHelp_Online = New System.Windows.Forms.MenuItem
        Me.mnuHelp_Sep01 = New System.Windows.Forms.MenuItem
        Me.mnuHelp_About = New System.Windows.Forms.MenuItem
        Me.tvwChapter = New System.Windows.Forms.TreeView
        Me.sbrMain = New System.Windows.Forms.StatusBar
        Me.sbpStatus = New System.Windows.Forms.StatusBarPanel
        Me.sbpVerse = New System.Windows.Forms.StatusBarPanel
        Me.sbpTime = New System.Windows.Forms.StatusBarPanel
        Me.sbpDate = New System.Windows.Forms.StatusBarPanel
        Me.rtfChapter = New RichTextBoxEx
        Me.tbrMain = New System.Windows.Forms.ToolBar
        Me.btnBibles = New System.Windows.Forms.ToolBarButton
        Me.cmnuBibles = New System.Windows.Forms.ContextMenu
        Me.miBibles_Tamil = New System.Windows.Forms.MenuItem
        Me.miBibles_English = New System.Windows.Forms.MenuItem
        Me.miBibles_Sep = New System.Windows.Forms.MenuItem
        Me.miBibles_Compare = New System.Windows.Forms.MenuItem
        Me.btnPreviousBook = New System.Windows.Forms.ToolBarButton
        Me.btnNextBook = New System.Windows.Forms.ToolBarButton
        Me.btnSep00 = New System.Windows.Forms.ToolBarButton
        Me.btnPreviousChapter = New System.Windows.Forms.ToolBarButton
        Me.btnNextChapter = New System.Windows.Forms.ToolBarButton
        Me.btnSep01 = New System.Windows.Forms.ToolBarButton
        Me.btnSearch = New System.Windows.Forms.ToolBarButton
        Me.btnSearchResult = New System.Windows.Forms.ToolBarButton
        Me.btnSep02 = New System.Windows.Forms.ToolBarButton
        Me.btnVerseLists = New System.Windows.Forms.ToolBarButton
        Me.btnSep03 = New System.Windows.Forms.ToolBarButton
        Me.btnKb = New System.Windows.Forms.ToolBarButton
        Me.imglstNormal = New System.Windows.Forms.ImageList(Me.components)
        Me.tmrBible = New System.Windows.Forms.Timer(Me.components)
        Me.cboResult = New System.Windows.Forms.ComboBox
        Me.lblChapter = New System.Windows.Forms.Label
        Me.imglstMenu = New System.Windows.Forms.ImageList(Me.components)
        Me.sfdRTF = New System.Windows.Forms.SaveFileDialog
        Me.imglstLogo = New System.Windows.Forms.ImageList(Me.components)
        Me.pbStatus = New System.Windows.Forms.ProgressBar
        Me.pDlg = New System.Windows.Forms.PrintDialog
        Me.pDoc = New System.Drawing.Printing.PrintDocument
        Me.ppDlg = New System.Windows.Forms.PrintPreviewDialog
        Me.psDlg = New System.Windows.Forms.PageSetupDialog
        Me.cbZoom = New System.Windows.Forms.ComboBox
        Me.cmnuChapter = New System.Windows.Forms.ContextMenu
        Me.miQuickSearch = New System.Windows.Forms.MenuItem
        Me.miQuickSearch_WholeBible = New System.Windows.Forms.MenuItem
        Me.miQuickSearch_OldTestament = New System.Windows.Forms.MenuItem
        Me.miQuickSearch_NewTestament = New System.Windows.Forms.MenuItem
        Me.miQuickSearch_Book = New System.Windows.Forms.MenuItem
        Me.miSearch = New System.Windows.Forms.MenuItem
        Me.miChapterSep00 = New System.Windows.Forms.MenuItem
        Me.miCopySelectedText = New System.Windows.Forms.MenuItem
        Me.miCopySelectedRtf = New System.Windows.Forms.MenuItem
        Me.miChapterSep01 = New System.Windows.Forms.MenuItem
        Me.miCopyAllText = New System.Windows.Forms.MenuItem
        Me.miCopyAllRtf = New System.Windows.Forms.MenuItem
        Me.hpBible = New System.Windows.Forms.HelpProvider
        Me.pbLogo = New System.Windows.Forms.PictureBox
        Me.lblArrow = New System.Windows.Forms.Label
        Me.lblLogo = New System.Windows.Forms.Label
        CType(Me.sbpStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpVerse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuEdit, Me.mnuBible, Me.mnuView, Me.mnuTools, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile_Export, Me.mnuFile_Sep00, Me.mnuFile_PageSetup, Me.mnuFile_PrintPreview, Me.mnuFile_Print, Me.mnuFile_Sep01, Me.mnuFile_Exit})
        Me.mnuFile.OwnerDraw = True
        Me.mnuFile.Text = "&File"
        '
        'mnuFile_Export
        '
        Me.mnuFile_Export.Index = 0
        Me.mnuFile_Export.OwnerDraw = True
        Me.mnuFile_Export.Text = "&Export ..."
        '
        'mnuFile_Sep00
        '
        Me.mnuFile_Sep00.Index = 1
        Me.mnuFile_Sep00.OwnerDraw = True
        Me.mnuFile_Sep00.Text = "-"
        '
        'mnuFile_PageSetup
        '
        Me.mnuFile_PageSetup.Index = 2
        Me.mnuFile_PageSetup.OwnerDraw = True
        Me.mnuFile_PageSetup.Text = "Page Set&up ..."
        '
        'mnuFile_PrintPreview
        '
        Me.mnuFile_PrintPreview.Index = 3
        Me.mnuFile_PrintPreview.OwnerDraw = True
        Me.mnuFile_PrintPreview.Text = "Print Pre&view ..."
        '
        'mnuFile_Print
        '
        Me.mnuFile_Print.Index = 4
        Me.mnuFile_Print.OwnerDraw = True
        Me.mnuFile_Print.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.mnuFile_Print.Text = "&Print ..."
        '
        'mnuFile_Sep01
        '
        Me.mnuFile_Sep01.Index = 5
        Me.mnuFile_Sep01.OwnerDraw = True
        Me.mnuFile_Sep01.Text = "-"
        '
        'mnuFile_Exit
        '
        Me.mnuFile_Exit.Index = 6
        Me.mnuFile_Exit.OwnerDraw = True
        Me.mnuFile_Exit.Text = "E&xit"
        '
        'mnuEdit
        '
        Me.mnuEdit.Index = 1
        Me.mnuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEdit_Cut, Me.mnuEdit_Copy, Me.mnuEdit_Paste, Me.mnuEdit_Sep00, Me.mnuEdit_SelectAll, Me.mnuEdit_Sep01, Me.mnuEdit_Find, Me.mnuEdit_FindNext})
        Me.mnuEdit.OwnerDraw = True
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuEdit_Cut
        '
        Me.mnuEdit_Cut.Enabled = False
        Me.mnuEdit_Cut.Index = 0
        Me.mnuEdit_Cut.OwnerDraw = True
        Me.mnuEdit_Cut.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.mnuEdit_Cut.Text = "Cu&t"
        '
        'mnuEdit_Copy
        '
        Me.mnuEdit_Copy.Enabled = False
        Me.mnuEdit_Copy.Index = 1
        Me.mnuEdit_Copy.OwnerDraw = True
        Me.mnuEdit_Copy.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.mnuEdit_Copy.Text = "&Copy"
        '
        'mnuEdit_Paste
        '
        Me.mnuEdit_Paste.Enabled = False
        Me.mnuEdit_Paste.Index = 2
        Me.mnuEdit_Paste.OwnerDraw = True
        Me.mnuEdit_Paste.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        Me.mnuEdit_Paste.Text = "&Paste"
        '
        'mnuEdit_Sep00
        '
        Me.mnuEdit_Sep00.Index = 3
        Me.mnuEdit_Sep00.OwnerDraw = True
        Me.mnuEdit_Sep00.Text = "-"
        '
        'mnuEdit_SelectAll
        '
        Me.mnuEdit_SelectAll.Index = 4
        Me.mnuEdit_SelectAll.OwnerDraw = True
        Me.mnuEdit_SelectAll.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.mnuEdit_SelectAll.Text = "Select &All"
        '
        'mnuEdit_Sep01
        '
        Me.mnuEdit_Sep01.Index = 5
        Me.mnuEdit_Sep01.OwnerDraw = True
        Me.mnuEdit_Sep01.Text = "-"
        '
        'mnuEdit_Find
        '
        Me.mnuEdit_Find.Index = 6
        Me.mnuEdit_Find.OwnerDraw = True
        Me.mnuEdit_Find.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        Me.mnuEdit_Find.Text = "&Find ..."
        '
        'mnuEdit_FindNext
        '
        Me.mnuEdit_FindNext.Enabled = False
        Me.mnuEdit_FindNext.Index = 7
        Me.mnuEdit_FindNext.OwnerDraw = True
        Me.mnuEdit_FindNext.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.mnuEdit_FindNext.Text = "Find &Next"
        '
        'mnuBible
        '
        Me.mnuBible.Index = 2
        Me.mnuBible.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuBible_Search, Me.mnuBible_VerseList, Me.mnuBible_Sep00, Me.mnuBible_PreviousBook, Me.mnuBible_NextBook, Me.mnuBible_Sep01, Me.mnuBible_PreviousChapter, Me.mnuBible_NextChapter, Me.mnuBible_Sep02, Me.mnuBible_SearchResult, Me.mnuBible_Sep03, Me.mnuBible_Bookmarks})
        Me.mnuBible.OwnerDraw = True
        Me.mnuBible.Text = "&Bible"
        '
        'mnuBible_Search
        '
        Me.mnuBible_Search.Index = 0
        Me.mnuBible_Search.OwnerDraw = True
        Me.mnuBible_Search.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.mnuBible_Search.Text = "&Search ..."
        '
        'mnuBible_VerseList
        '
        Me.mnuBible_VerseList.Index = 1
        Me.mnuBible_VerseList.OwnerDraw = True
        Me.mnuBible_VerseList.Shortcut = System.Windows.Forms.Shortcut.CtrlL
        Me.mnuBible_VerseList.Text = "&Verse List ..."
        '
        'mnuBible_Sep00
        '
        Me.mnuBible_Sep00.Index = 2
        Me.mnuBible_Sep00.OwnerDraw = True
        Me.mnuBible_Sep00.Text = "-"
        '
        'mnuBible_PreviousBook
        '
        Me.mnuBible_PreviousBook.Index = 3
        Me.mnuBible_PreviousBook.OwnerDraw = True
        Me.mnuBible_PreviousBook.Shortcut = System.Windows.Forms.Shortcut.CtrlF1
        Me.mnuBible_PreviousBook.Text = "&Previous Book"
        '
        'mnuBible_NextBook
        '
        Me.mnuBible_NextBook.Index = 4
        Me.mnuBible_NextBook.OwnerDraw = True
        Me.mnuBible_NextBook.Shortcut = System.Windows.Forms.Shortcut.CtrlF2
        Me.mnuBible_NextBook.Text = "&Next Book"
        '
        'mnuBible_Sep01
        '
        Me.mnuBible_Sep01.Index = 5
        Me.mnuBible_Sep01.OwnerDraw = True
        Me.mnuBible_Sep01.Text = "-"
        '
        'mnuBible_PreviousChapter
        '
        Me.mnuBible_PreviousChapter.Index = 6
        Me.mnuBible_PreviousChapter.OwnerDraw = True
        Me.mnuBible_PreviousChapter.Shortcut = System.Windows.Forms.Shortcut.CtrlF3
        Me.mnuBible_PreviousChapter.Text = "Previous Chapter"
        '
        'mnuBible_NextChapter
        '
        Me.mnuBible_NextChapter.Index = 7
        Me.mnuBible_NextChapter.OwnerDraw = True
        Me.mnuBible_NextChapter.Shortcut = System.Windows.Forms.Shortcut.CtrlF4
        Me.mnuBible_NextChapter.Text = "Next Chapter"
        '
        'mnuBible_Sep02
        '
        Me.mnuBible_Sep02.Index = 8
        Me.mnuBible_Sep02.OwnerDraw = True
        Me.mnuBible_Sep02.Text = "-"
        '
        'mnuBible_SearchResult
        '
        Me.mnuBible_SearchResult.Index = 9
        Me.mnuBible_SearchResult.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuBible_SearchResult_Show, Me.mnuBible_SearchResult_Clear, Me.mnuBible_SearchResult_Sep00, Me.mnuBible_SearchResult_Previous, Me.mnuBible_SearchResult_Next})
        Me.mnuBible_SearchResult.OwnerDraw = True
        Me.mnuBible_SearchResult.Text = "Search &Result"
        '
        'mnuBible_SearchResult_Show
        '
        Me.mnuBible_SearchResult_Show.Index = 0
        Me.mnuBible_SearchResult_Show.OwnerDraw = True
        Me.mnuBible_SearchResult_Show.Text = "&Show Search Result"
        '
        'mnuBible_SearchResult_Clear
        '
        Me.mnuBible_SearchResult_Clear.Index = 1
        Me.mnuBible_SearchResult_Clear.OwnerDraw = True
        Me.mnuBible_SearchResult_Clear.Text = "&Clear Search Result"
        '
        'mnuBible_SearchResult_Sep00
        '
        Me.mnuBible_SearchResult_Sep00.Index = 2
        Me.mnuBible_SearchResult_Sep00.OwnerDraw = True
        Me.mnuBible_SearchResult_Sep00.Text = "-"
        '
        'mnuBible_SearchResult_Previous
        '
        Me.mnuBible_SearchResult_Previous.Index = 3
        Me.mnuBible_SearchResult_Previous.OwnerDraw = True
        Me.mnuBible_SearchResult_Previous.Text = "&Previous Verse in Result"
        '
        'mnuBible_SearchResult_Next
        '
        Me.mnuBible_SearchResult_Next.Index = 4
        Me.mnuBible_SearchResult_Next.OwnerDraw = True
        Me.mnuBible_SearchResult_Next.Text = "&Next Verse in Result"
        '
        'mnuBible_Sep03
        '
        Me.mnuBible_Sep03.Index = 10
        Me.mnuBible_Sep03.OwnerDraw = True
        Me.mnuBible_Sep03.Text = "-"
        '
        'mnuBible_Bookmarks
        '
        Me.mnuBible_Bookmarks.Index = 11
        Me.mnuBible_Bookmarks.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuBible_Bookmark1, Me.mnuBible_Bookmark2, Me.mnuBible_Bookmark3, Me.mnuBible_Bookmark4, Me.mnuBible_Bookmark5, Me.mnuBible_Bookmark6, Me.mnuBible_Bookmark7, Me.mnuBible_Bookmark8, Me.mnuBible_Bookmark9, Me.mnuBible_Bookmark10, Me.mnuBible_Bookmark11, Me.mnuBible_Bookmark12, Me.mnuBible_Bookmarks_Sep00, Me.mnuBible_Bookmarks_Clear})
        Me.mnuBible_Bookmarks.OwnerDraw = True
        Me.mnuBible_Bookmarks.Text = "&Bookmarks"
        '
        'mnuBible_Bookmark1
        '
        Me.mnuBible_Bookmark1.Index = 0
        Me.mnuBible_Bookmark1.MdiList = True
        Me.mnuBible_Bookmark1.OwnerDraw = True
        Me.mnuBible_Bookmark1.Text = "( None )"
        '
        'mnuBible_Bookmark2
        '
        Me.mnuBible_Bookmark2.Index = 1
        Me.mnuBible_Bookmark2.OwnerDraw = True
        Me.mnuBible_Bookmark2.Text = "( None )"
        '
        'mnuBible_Bookmark3
        '
        Me.mnuBible_Bookmark3.Index = 2
        Me.mnuBible_Bookmark3.OwnerDraw = True
        Me.mnuBible_Bookmark3.Text = "( None )"
        '
        'mnuBible_Bookmark4
        '
        Me.mnuBible_Bookmark4.Index = 3
        Me.mnuBible_Bookmark4.OwnerDraw = True
        Me.mnuBible_Bookmark4.Text = "( None )"
        '
        'mnuBible_Bookmark5
        '
        Me.mnuBible_Bookmark5.Index = 4
        Me.mnuBible_Bookmark5.OwnerDraw = True
        Me.mnuBible_Bookmark5.Text = "( None )"
        '
        'mnuBible_Bookmark6
        '
        Me.mnuBible_Bookmark6.Index = 5
        Me.mnuBible_Bookmark6.OwnerDraw = True
        Me.mnuBible_Bookmark6.Text = "( None )"
        '
        'mnuBible_Bookmark7
        '
        Me.mnuBible_Bookmark7.Index = 6
        Me.mnuBible_Bookmark7.OwnerDraw = True
        Me.mnuBible_Bookmark7.Text = "( None )"
        '
        'mnuBible_Bookmark8
        '
        Me.mnuBible_Bookmark8.Index = 7
        Me.mnuBible_Bookmark8.OwnerDraw = True
        Me.mnuBible_Bookmark8.Text = "( None )"
        '
        'mnuBible_Bookmark9
        '
        Me.mnuBible_Bookmark9.Index = 8
        Me.mnuBible_Bookmark9.OwnerDraw = True
        Me.mnuBible_Bookmark9.Text = "( None )"
        '
        'mnuBible_Bookmark10
        '
        Me.mnuBible_Bookmark10.Index = 9
        Me.mnuBible_Bookmark10.OwnerDraw = True
        Me.mnuBible_Bookmark10.Text = "( None )"
        '
        'mnuBible_Bookmark11
        '
        Me.mnuBible_Bookmark11.Index = 10
        Me.mnuBible_Bookmark11.OwnerDraw = True
        Me.mnuBible_Bookmark11.Text = "( None )"
        '
        'mnuBible_Bookmark12
        '
        Me.mnuBible_Bookmark12.Index = 11
        Me.mnuBible_Bookmark12.OwnerDraw = True
        Me.mnuBible_Bookmark12.Text = "( None )"
        '
        'mnuBible_Bookmarks_Sep00
        '
        Me.mnuBible_Bookmarks_Sep00.Index = 12
        Me.mnuBible_Bookmarks_Sep00.OwnerDraw = True
        Me.mnuBible_Bookmarks_Sep00.Text = "-"
        '
        'mnuBible_Bookmarks_Clear
        '
        Me.mnuBible_Bookmarks_Clear.Index = 13
        Me.mnuBible_Bookmarks_Clear.OwnerDraw = True
        Me.mnuBible_Bookmarks_Clear.Text = "&Clear Bookmarks"
        '
        'mnuView
        '
        Me.mnuView.Index = 3
        Me.mnuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuView_BooksAndChapters, Me.mnuView_Sep00, Me.mnuView_CollapseAll, Me.mnuView_ExpandAll, Me.mnuView_Sep01, Me.mnuView_CollapseSelected, Me.mnuView_ExpandSelected})
        Me.mnuView.OwnerDraw = True
        Me.mnuView.Text = "&View"
        '
        'mnuView_BooksAndChapters
        '
        Me.mnuView_BooksAndChapters.Checked = True
        Me.mnuView_BooksAndChapters.Index = 0
        Me.mnuView_BooksAndChapters.OwnerDraw = True
        Me.mnuView_BooksAndChapters.Text = "&Books && Chapters"
        '
        'mnuView_Sep00
        '
        Me.mnuView_Sep00.Index = 1
        Me.mnuView_Sep00.OwnerDraw = True
        Me.mnuView_Sep00.Text = "-"
        '
        'mnuView_CollapseAll
        '
        Me.mnuView_CollapseAll.Index = 2
        Me.mnuView_CollapseAll.OwnerDraw = True
        Me.mnuView_CollapseAll.Text = "&Collapse All"
        '
        'mnuView_ExpandAll
        '
        Me.mnuView_ExpandAll.Index = 3
        Me.mnuView_ExpandAll.OwnerDraw = True
        Me.mnuView_ExpandAll.Text = "&Expand All"
        '
        'mnuView_Sep01
        '
        Me.mnuView_Sep01.Index = 4
        Me.mnuView_Sep01.OwnerDraw = True
        Me.mnuView_Sep01.Text = "-"
        '
        'mnuView_CollapseSelected
        '
        Me.mnuView_CollapseSelected.Index = 5
        Me.mnuView_CollapseSelected.OwnerDraw = True
        Me.mnuView_CollapseSelected.Text = "Collapse Selected"
        '
        'mnuView_ExpandSelected
        '
        Me.mnuView_ExpandSelected.Index = 6
        Me.mnuView_ExpandSelected.OwnerDraw = True
        Me.mnuView_ExpandSelected.Text = "Expand Selected"
        '
        'mnuTools
        '
        Me.mnuTools.Index = 4
        Me.mnuTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTools_Options})
        Me.mnuTools.OwnerDraw = True
        Me.mnuTools.Text = "&Tools"
        '
        'mnuTools_Options
        '
        Me.mnuTools_Options.Index = 0
        Me.mnuTools_Options.OwnerDraw = True
        Me.mnuTools_Options.Text = "&Options ..."
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 5
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelp_HelpTopics, Me.mnuHelp_Keyboard, Me.mnuHelp_Sep00, Me.mnuHelp_Home, Me.mnuHelp_Download, Me.mnuHelp_Online, Me.mnuHelp_Sep01, Me.mnuHelp_About})
        Me.mnuHelp.OwnerDraw = True
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelp_HelpTopics
        '
        Me.mnuHelp_HelpTopics.Index = 0
        Me.mnuHelp_HelpTopics.OwnerDraw = True
        Me.mnuHelp_HelpTopics.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuHelp_HelpTopics.Text = "&Help Topics ..."
        '
        'mnuHelp_Keyboard
        '
        Me.mnuHelp_Keyboard.Index = 1
        Me.mnuHelp_Keyboard.OwnerDraw = True
        Me.mnuHelp_Keyboard.Text = "&Tamil Keyboard Layout ..."
        '
        'mnuHelp_Sep00
        '
        Me.mnuHelp_Sep00.Index = 2
        Me.mnuHelp_Sep00.OwnerDraw = True
        Me.mnuHelp_Sep00.Text = "-"
        '
        'mnuHelp_Home
        '
        Me.mnuHelp_Home.Index = 3
        Me.mnuHelp_Home.OwnerDraw = True
        Me.mnuHelp_Home.Text = "&Home Page ..."
        '
        'mnuHelp_Download
        '
        Me.mnuHelp_Download.Index = 4
        Me.mnuHelp_Download.OwnerDraw = True
        Me.mnuHelp_Download.Text = "&Download Page ..."
        '
        'mnuHelp_Online
        '
        Me.mnuHelp_Online.Index = 5
        Me.mnuHelp_Online.OwnerDraw = True
        Me.mnuHelp_Online.Text = "&Online Bible ..."
        '
        'mnuHelp_Sep01
        '
        Me.mnuHelp_Sep01.Index = 6
        Me.mnuHelp_Sep01.OwnerDraw = True
        Me.mnuHelp_Sep01.Text = "-"
        '
        'mnuHelp_About
        '
        Me.mnuHelp_About.Index = 7
        Me.mnuHelp_About.OwnerDraw = True
        Me.mnuHelp_About.Text = "&About ..."
        '
        'tvwChapter
        '
        Me.tvwChapter.BackColor = System.Drawing.SystemColors.HighlightText
        Me.tvwChapter.Font = New System.Drawing.Font("Tamil Bible", 12.25!, System.Drawing.FontStyle.Bold)
        Me.tvwChapter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tvwChapter.FullRowSelect = True
        Me.hpBible.SetHelpKeyword(Me.tvwChapter, "Navigation Tree")
        Me.hpBible.SetHelpNavigator(Me.tvwChapter, System.Windows.Forms.HelpNavigator.Index)
        Me.tvwChapter.HideSelection = False
        Me.tvwChapter.Indent = 19
        Me.tvwChapter.Location = New System.Drawing.Point(0, 40)
        Me.tvwChapter.MinimumSize = New System.Drawing.Size(250, 288)
        Me.tvwChapter.Name = "tvwChapter"
        Me.hpBible.SetShowHelp(Me.tvwChapter, True)
        Me.tvwChapter.Size = New System.Drawing.Size(250, 288)
        Me.tvwChapter.TabIndex = 0
        '
        'sbrMain
        '
        Me.sbrMain.Font = New System.Drawing.Font("Verdana", 9.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbrMain.Location = New System.Drawing.Point(0, 321)
        Me.sbrMain.Name = "sbrMain"
        Me.sbrMain.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbpStatus, Me.sbpVerse, Me.sbpTime, Me.sbpDate})
        Me.sbrMain.ShowPanels = True
        Me.sbrMain.Size = New System.Drawing.Size(768, 20)
        Me.sbrMain.TabIndex = 4
        Me.sbrMain.Text = "Ready"
        '
        'sbpStatus
        '
        Me.sbpStatus.Name = "sbpStatus"
        Me.sbpStatus.Text = "Ready"
        Me.sbpStatus.Width = 300
        '
        'sbpVerse
        '
        Me.sbpVerse.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbpVerse.Name = "sbpVerse"
        Me.sbpVerse.Text = "Proverbs 1:1"
        Me.sbpVerse.Width = 220
        '
        'sbpTime
        '
        Me.sbpTime.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbpTime.Name = "sbpTime"
        Me.sbpTime.Text = "00:00:00"
        Me.sbpTime.Width = 80
        '
        'sbpDate
        '
        Me.sbpDate.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbpDate.Name = "sbpDate"
        Me.sbpDate.Text = "God Bless You"
        Me.sbpDate.Width = 180
        '
        'rtfChapter
        '
        Me.rtfChapter.AutoWordSelection = True
        Me.rtfChapter.BackColor = System.Drawing.Color.WhiteSmoke
        Me.rtfChapter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rtfChapter.ForeColor = System.Drawing.Color.Crimson
        Me.hpBible.SetHelpKeyword(Me.rtfChapter, "Quick Search")
        Me.hpBible.SetHelpNavigator(Me.rtfChapter, System.Windows.Forms.HelpNavigator.Index)
        Me.rtfChapter.HideSelection = False
        Me.rtfChapter.Location = New System.Drawing.Point(275, 40)
        Me.rtfChapter.Name = "rtfChapter"
        Me.rtfChapter.ReadOnly = True
        Me.rtfChapter.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.hpBible.SetShowHelp(Me.rtfChapter, True)
        Me.rtfChapter.Size = New System.Drawing.Size(477, 288)
        Me.rtfChapter.TabIndex = 5
        Me.rtfChapter.Text = ""
        '
        'tbrMain
        '
        Me.tbrMain.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrMain.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btnBibles, Me.btnPreviousBook, Me.btnNextBook, Me.btnSep00, Me.btnPreviousChapter, Me.btnNextChapter, Me.btnSep01, Me.btnSearch, Me.btnSearchResult, Me.btnSep02, Me.btnVerseLists, Me.btnSep03, Me.btnKb})
        Me.tbrMain.Divider = False
        Me.tbrMain.DropDownArrows = True
        Me.tbrMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tbrMain.ImageList = Me.imglstNormal
        Me.tbrMain.Location = New System.Drawing.Point(0, 0)
        Me.tbrMain.Name = "tbrMain"
        Me.tbrMain.ShowToolTips = True
        Me.tbrMain.Size = New System.Drawing.Size(768, 26)
        Me.tbrMain.TabIndex = 12
        Me.tbrMain.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'btnBibles
        '
        Me.btnBibles.DropDownMenu = Me.cmnuBibles
        Me.btnBibles.ImageIndex = 8
        Me.btnBibles.Name = "btnBibles"
        Me.btnBibles.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.btnBibles.ToolTipText = "Bibles"
        '
        'cmnuBibles
        '
        Me.cmnuBibles.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miBibles_Tamil, Me.miBibles_English, Me.miBibles_Sep, Me.miBibles_Compare})
        '
        'miBibles_Tamil
        '
        Me.miBibles_Tamil.Checked = True
        Me.miBibles_Tamil.Index = 0
        Me.miBibles_Tamil.OwnerDraw = True
        Me.miBibles_Tamil.RadioCheck = True
        Me.miBibles_Tamil.Text = "&Tamil Bible ..."
        '
        'miBibles_English
        '
        Me.miBibles_English.Index = 1
        Me.miBibles_English.OwnerDraw = True
        Me.miBibles_English.RadioCheck = True
        Me.miBibles_English.Text = "&English Bible ..."
        '
        'miBibles_Sep
        '
        Me.miBibles_Sep.Index = 2
        Me.miBibles_Sep.OwnerDraw = True
        Me.miBibles_Sep.Text = "-"
        '
        'miBibles_Compare
        '
        Me.miBibles_Compare.Index = 3
        Me.miBibles_Compare.OwnerDraw = True
        Me.miBibles_Compare.RadioCheck = True
        Me.miBibles_Compare.Text = "&Compare Bibles ..."
        '
        'btnPreviousBook
        '
        Me.btnPreviousBook.ImageIndex = 0
        Me.btnPreviousBook.Name = "btnPreviousBook"
        Me.btnPreviousBook.ToolTipText = "Previous Book"
        '
        'btnNextBook
        '
        Me.btnNextBook.ImageIndex = 1
        Me.btnNextBook.Name = "btnNextBook"
        Me.btnNextBook.ToolTipText = "Next Book"
        '
        'btnSep00
        '
        Me.btnSep00.Name = "btnSep00"
        Me.btnSep00.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnPreviousChapter
        '
        Me.btnPreviousChapter.ImageIndex = 2
        Me.btnPreviousChapter.Name = "btnPreviousChapter"
        Me.btnPreviousChapter.ToolTipText = "Previous Chapter"
        '
        'btnNextChapter
        '
        Me.btnNextChapter.ImageIndex = 3
        Me.btnNextChapter.Name = "btnNextChapter"
        Me.btnNextChapter.ToolTipText = "Next Chapter"
        '
        'btnSep01
        '
        Me.btnSep01.Name = "btnSep01"
        Me.btnSep01.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.btnSep01.ToolTipText = "Search (Ctrl+S)"
        '
        'btnSearch
        '
        Me.btnSearch.ImageIndex = 4
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.ToolTipText = "Search (Ctrl+S)"
        '
        'btnSearchResult
        '
        Me.btnSearchResult.Enabled = False
        Me.btnSearchResult.ImageIndex = 7
        Me.btnSearchResult.Name = "btnSearchResult"
        Me.btnSearchResult.ToolTipText = "Search Result"
        '
        'btnSep02
        '
        Me.btnSep02.Name = "btnSep02"
        Me.btnSep02.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnVerseLists
        '
        Me.btnVerseLists.ImageIndex = 9
        Me.btnVerseLists.Name = "btnVerseLists"
        Me.btnVerseLists.ToolTipText = "Verse Lists (Ctrl+L)"
        '
        'btnSep03
        '
        Me.btnSep03.Name = "btnSep03"
        Me.btnSep03.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnKb
        '
        Me.btnKb.ImageIndex = 10
        Me.btnKb.Name = "btnKb"
        Me.btnKb.ToolTipText = "Tamil Keyboard Layout"
        '
        'imglstNormal
        '
        Me.imglstNormal.ImageStream = CType(resources.GetObject("imglstNormal.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstNormal.TransparentColor = System.Drawing.Color.Transparent
        Me.imglstNormal.Images.SetKeyName(0, "arrow_left3.png")
        Me.imglstNormal.Images.SetKeyName(1, "arrow_right3.png")
        Me.imglstNormal.Images.SetKeyName(2, "arrow_left2.png")
        Me.imglstNormal.Images.SetKeyName(3, "arrow_right2.png")
        Me.imglstNormal.Images.SetKeyName(4, "Search.png")
        Me.imglstNormal.Images.SetKeyName(5, "Report.png")
        Me.imglstNormal.Images.SetKeyName(6, "Report.png")
        Me.imglstNormal.Images.SetKeyName(7, "page_find.png")
        Me.imglstNormal.Images.SetKeyName(8, "Books.png")
        Me.imglstNormal.Images.SetKeyName(9, "verse_list.png")
        Me.imglstNormal.Images.SetKeyName(10, "keyboard.png")
        '
        'tmrBible
        '
        Me.tmrBible.Interval = 1000
        '
        'cboResult
        '
        Me.cboResult.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboResult.ItemHeight = 13
        Me.cboResult.Location = New System.Drawing.Point(307, 1)
        Me.cboResult.Name = "cboResult"
        Me.cboResult.Size = New System.Drawing.Size(112, 21)
        Me.cboResult.TabIndex = 6
        Me.cboResult.TabStop = False
        '
        'lblChapter
        '
        Me.lblChapter.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblChapter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblChapter.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblChapter.Font = New System.Drawing.Font("Tamil Bible", 12.5!)
        Me.lblChapter.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblChapter.Location = New System.Drawing.Point(424, 2)
        Me.lblChapter.Name = "lblChapter"
        Me.lblChapter.Size = New System.Drawing.Size(240, 20)
        Me.lblChapter.TabIndex = 14
        Me.lblChapter.Text = "fh;j;jUf;F ];Njhj;jpuk;"
        Me.lblChapter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblChapter.UseMnemonic = False
        '
        'imglstMenu
        '
        Me.imglstMenu.ImageStream = CType(resources.GetObject("imglstMenu.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstMenu.TransparentColor = System.Drawing.Color.Transparent
        Me.imglstMenu.Images.SetKeyName(0, "export.png")
        Me.imglstMenu.Images.SetKeyName(1, "Pagesetup.png")
        Me.imglstMenu.Images.SetKeyName(2, "print-preview.png")
        Me.imglstMenu.Images.SetKeyName(3, "print.png")
        Me.imglstMenu.Images.SetKeyName(4, "cut.png")
        Me.imglstMenu.Images.SetKeyName(5, "copy.png")
        Me.imglstMenu.Images.SetKeyName(6, "paste.png")
        Me.imglstMenu.Images.SetKeyName(7, "find.png")
        Me.imglstMenu.Images.SetKeyName(8, "search.png")
        Me.imglstMenu.Images.SetKeyName(9, "go-previous2b.png")
        Me.imglstMenu.Images.SetKeyName(10, "go-next2b.png")
        Me.imglstMenu.Images.SetKeyName(11, "go-previous.png")
        Me.imglstMenu.Images.SetKeyName(12, "go-next.png")
        Me.imglstMenu.Images.SetKeyName(13, "")
        Me.imglstMenu.Images.SetKeyName(14, "")
        Me.imglstMenu.Images.SetKeyName(15, "")
        Me.imglstMenu.Images.SetKeyName(16, "HelpTopic.png")
        Me.imglstMenu.Images.SetKeyName(17, "keyboard.png")
        Me.imglstMenu.Images.SetKeyName(18, "homepage.png")
        Me.imglstMenu.Images.SetKeyName(19, "")
        Me.imglstMenu.Images.SetKeyName(20, "")
        Me.imglstMenu.Images.SetKeyName(21, "")
        '
        'sfdRTF
        '
        Me.sfdRTF.DefaultExt = "rtf"
        Me.sfdRTF.FileName = "doc1"
        Me.sfdRTF.RestoreDirectory = True
        Me.sfdRTF.Title = "Export to ..."
        '
        'imglstLogo
        '
        Me.imglstLogo.ImageStream = CType(resources.GetObject("imglstLogo.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstLogo.TransparentColor = System.Drawing.Color.Transparent
        Me.imglstLogo.Images.SetKeyName(0, "bible_icon.png")
        '
        'pbStatus
        '
        Me.pbStatus.Location = New System.Drawing.Point(568, 336)
        Me.pbStatus.Name = "pbStatus"
        Me.pbStatus.Size = New System.Drawing.Size(96, 16)
        Me.pbStatus.TabIndex = 16
        Me.pbStatus.Visible = False
        '
        'pDlg
        '
        Me.pDlg.AllowPrintToFile = False
        Me.pDlg.AllowSelection = True
        Me.pDlg.AllowSomePages = True
        Me.pDlg.Document = Me.pDoc
        '
        'ppDlg
        '
        Me.ppDlg.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.ppDlg.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.ppDlg.ClientSize = New System.Drawing.Size(400, 300)
        Me.ppDlg.Document = Me.pDoc
        Me.ppDlg.Enabled = True
        Me.ppDlg.Icon = CType(resources.GetObject("ppDlg.Icon"), System.Drawing.Icon)
        Me.ppDlg.Name = "ppDlg"
        Me.ppDlg.Visible = False
        '
        'psDlg
        '
        Me.psDlg.Document = Me.pDoc
        '
        'cbZoom
        '
        Me.cbZoom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbZoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbZoom.ItemHeight = 13
        Me.cbZoom.Location = New System.Drawing.Point(248, 1)
        Me.cbZoom.Name = "cbZoom"
        Me.cbZoom.Size = New System.Drawing.Size(56, 21)
        Me.cbZoom.TabIndex = 17
        Me.cbZoom.TabStop = False
        '
        'cmnuChapter
        '
        Me.cmnuChapter.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miQuickSearch, Me.miSearch, Me.miChapterSep00, Me.miCopySelectedText, Me.miCopySelectedRtf, Me.miChapterSep01, Me.miCopyAllText, Me.miCopyAllRtf})
        '
        'miQuickSearch
        '
        Me.miQuickSearch.Index = 0
        Me.miQuickSearch.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miQuickSearch_WholeBible, Me.miQuickSearch_OldTestament, Me.miQuickSearch_NewTestament, Me.miQuickSearch_Book})
        Me.miQuickSearch.OwnerDraw = True
        Me.miQuickSearch.Text = "&Quick Search on: "
        '
        'miQuickSearch_WholeBible
        '
        Me.miQuickSearch_WholeBible.Index = 0
        Me.miQuickSearch_WholeBible.OwnerDraw = True
        Me.miQuickSearch_WholeBible.Text = "&Whole Bible ..."
        '
        'miQuickSearch_OldTestament
        '
        Me.miQuickSearch_OldTestament.Index = 1
        Me.miQuickSearch_OldTestament.OwnerDraw = True
        Me.miQuickSearch_OldTestament.Text = "&Old Testament ..."
        '
        'miQuickSearch_NewTestament
        '
        Me.miQuickSearch_NewTestament.Index = 2
        Me.miQuickSearch_NewTestament.OwnerDraw = True
        Me.miQuickSearch_NewTestament.Text = "&New Testament ..."
        '
        'miQuickSearch_Book
        '
        Me.miQuickSearch_Book.Index = 3
        Me.miQuickSearch_Book.OwnerDraw = True
        Me.miQuickSearch_Book.Text = ""
        '
        'miSearch
        '
        Me.miSearch.Index = 1
        Me.miSearch.OwnerDraw = True
        Me.miSearch.Text = "Search ..."
        '
        'miChapterSep00
        '
        Me.miChapterSep00.Index = 2
        Me.miChapterSep00.OwnerDraw = True
        Me.miChapterSep00.Text = "-"
        '
        'miCopySelectedText
        '
        Me.miCopySelectedText.Index = 3
        Me.miCopySelectedText.OwnerDraw = True
        Me.miCopySelectedText.Text = "Copy Selected as Text"
        '
        'miCopySelectedRtf
        '
        Me.miCopySelectedRtf.Index = 4
        Me.miCopySelectedRtf.OwnerDraw = True
        Me.miCopySelectedRtf.Text = "Copy Selected as Rtf"
        '
        'miChapterSep01
        '
        Me.miChapterSep01.Index = 5
        Me.miChapterSep01.OwnerDraw = True
        Me.miChapterSep01.Text = "-"
        '
        'miCopyAllText
        '
        Me.miCopyAllText.Index = 6
        Me.miCopyAllText.OwnerDraw = True
        Me.miCopyAllText.Text = "Copy all as Text"
        '
        'miCopyAllRtf
        '
        Me.miCopyAllRtf.Index = 7
        Me.miCopyAllRtf.OwnerDraw = True
        Me.miCopyAllRtf.Text = "Copy all as Rtf"
        '
        'hpBible
        '
        Me.hpBible.HelpNamespace = "Bible.chm"
        '
        'pbLogo
        '
        Me.pbLogo.ErrorImage = CType(resources.GetObject("pbLogo.ErrorImage"), System.Drawing.Image)
        Me.pbLogo.Image = CType(resources.GetObject("pbLogo.Image"), System.Drawing.Image)
        Me.pbLogo.InitialImage = CType(resources.GetObject("pbLogo.InitialImage"), System.Drawing.Image)
        Me.pbLogo.Location = New System.Drawing.Point(248, 351)
        Me.pbLogo.Name = "pbLogo"
        Me.pbLogo.Size = New System.Drawing.Size(45, 50)
        Me.pbLogo.TabIndex = 18
        Me.pbLogo.TabStop = False
        Me.pbLogo.Visible = False
        '
        'lblArrow
        '
        Me.lblArrow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblArrow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblArrow.ForeColor = System.Drawing.Color.Coral
        Me.lblArrow.Image = CType(resources.GetObject("lblArrow.Image"), System.Drawing.Image)
        Me.lblArrow.Location = New System.Drawing.Point(253, 48)
        Me.lblArrow.MinimumSize = New System.Drawing.Size(14, 14)
        Me.lblArrow.Name = "lblArrow"
        Me.lblArrow.Size = New System.Drawing.Size(15, 15)
        Me.lblArrow.TabIndex = 13
        '
        'lblLogo
        '
        Me.lblLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLogo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblLogo.ImageIndex = 0
        Me.lblLogo.ImageList = Me.imglstLogo
        Me.lblLogo.Location = New System.Drawing.Point(664, 0)
        Me.lblLogo.Name = "lblLogo"
        Me.lblLogo.Size = New System.Drawing.Size(32, 24)
        Me.lblLogo.TabIndex = 19
        Me.lblLogo.UseMnemonic = False
        '
        'frmBible
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(768, 341)
        Me.Controls.Add(Me.lblLogo)
        Me.Controls.Add(Me.cboResult)
        Me.Controls.Add(Me.pbLogo)
        Me.Controls.Add(Me.cbZoom)
        Me.Controls.Add(Me.pbStatus)
        Me.Controls.Add(Me.lblChapter)
        Me.Controls.Add(Me.lblArrow)
        Me.Controls.Add(Me.tbrMain)
        Me.Controls.Add(Me.rtfChapter)
        Me.Controls.Add(Me.sbrMain)
        Me.Controls.Add(Me.tvwChapter)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mnuMain
        Me.Name = "frmBible"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "The Holy Bible - Tamil-English (KJV) 4.0.2"
        CType(Me.sbpStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpVerse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
End Namespace
