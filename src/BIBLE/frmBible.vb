' Declares the state and controls of a Windows Forms window inside the Bible namespace. The first
' group of fields holds timing spans, a status flag, a byte-sized percentage, and public values
' for book, chapter, search text, book range, search type and position, which any code with a
' reference to the form can read or change with no checks. The designer region declares the
' classic MainMenu and ContextMenu items, toolbar buttons, status bar panels, dialogs, image
' lists, a timer and a help provider. Because the class is Partial, its methods and
' InitializeComponent can live in other files of the same class.
Namespace Bible
Partial Public Class frmBible
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Three TimeSpan fields that start at TimeSpan.Zero until assigned, since TimeSpan is a value
    ''' type.
    ''' </summary>
    Private tsStart As TimeSpan
    Private tsNow As TimeSpan
    Private tsDiff As TimeSpan
    Private mblnStatus As Boolean
    ''' <summary>
    ''' A Byte holds only 0 to 255, so assigning a larger value such as 300 raises an
    ''' OverflowException under Visual Basic's default integer checking.
    ''' </summary>
    Private mbytPercent As Byte
    ''' <summary>
    ''' The public fields below have no property wrappers, so nothing checks the values written to
    ''' them; the book is a Byte (0 to 255) while the chapter is an Integer.
    ''' </summary>
    Public mbytBook As Byte
    Public mintChapter As Integer
    ''' <summary>
    ''' String fields start as Nothing, so code must not assume an empty string before they are
    ''' first set.
    ''' </summary>
    Public mstrSearch As String
    Public mstrFind As String
    ''' <summary>
    ''' An Integer pair for a range of books, both 0 until assigned.
    ''' </summary>
    Public mintBookFrom As Integer
    Public mintBookTo As Integer
    Public mbytSearchType As Byte
    ''' <summary>
    ''' Booleans default to False until set.
    ''' </summary>
    Public mblnLang As Boolean
    Public mblnPartial As Boolean
    Public mintPos As Integer
    ''' <summary>
    ''' A private Integer character index that starts at 0.
    ''' </summary>
    Private m_nFirstCharOnPage As Integer
    ''' <summary>
    ''' Declared WithEvents outside the designer region, so Handles clauses can bind to it;
    ''' assigning a new Label instance moves those bindings to the new one.
    ''' </summary>
    Friend WithEvents lblLogo As System.Windows.Forms.Label

    Private mclsMenuStyle As MenuStyle

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The container that the designer pattern uses to group components such as the timer, image
    ''' lists and help provider.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Export As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The Sep items are separator entries between groups of menu commands.
    ''' </summary>
    Friend WithEvents mnuFile_Sep00 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_PageSetup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_PrintPreview As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Print As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Sep01 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Exit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Cut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Copy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Paste As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_SelectAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Find As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_FindNext As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Sep00 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Sep01 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_Search As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_Bookmarks As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView_BooksAndChapters As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView_Sep00 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView_CollapseAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView_ExpandAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView_Sep01 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView_CollapseSelected As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView_ExpandSelected As System.Windows.Forms.MenuItem
    Friend WithEvents btnSep02 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnBibles As System.Windows.Forms.ToolBarButton
    ''' <summary>
    ''' A ContextMenu separate from the main menu; a menu item can belong to only one parent menu at
    ''' a time, so these items are distinct instances.
    ''' </summary>
    Friend WithEvents cmnuBibles As System.Windows.Forms.ContextMenu
    Friend WithEvents miBibles_Tamil As System.Windows.Forms.MenuItem
    Friend WithEvents miBibles_English As System.Windows.Forms.MenuItem
    Friend WithEvents miBibles_Sep As System.Windows.Forms.MenuItem
    Friend WithEvents miBibles_Compare As System.Windows.Forms.MenuItem
    Friend WithEvents btnSearchResult As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblArrow As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can touch controls
    ''' directly.
    ''' </summary>
    Friend WithEvents tmrBible As System.Windows.Forms.Timer
    Friend WithEvents cboResult As System.Windows.Forms.ComboBox
    Friend WithEvents lblChapter As System.Windows.Forms.Label
    Friend WithEvents sfdRTF As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' Image lists hold the bitmaps that controls such as the picture box or menus can index into.
    ''' </summary>
    Friend WithEvents imglstLogo As System.Windows.Forms.ImageList
    Friend WithEvents sbpStatus As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbpVerse As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbpTime As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbpDate As System.Windows.Forms.StatusBarPanel
    ''' <summary>
    ''' A ProgressBar declared next to the status bar panels.
    ''' </summary>
    Friend WithEvents pbStatus As System.Windows.Forms.ProgressBar
    Friend WithEvents imglstMenu As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Twelve numbered bookmark entries, each a separate MenuItem.
    ''' </summary>
    Friend WithEvents mnuBible_Bookmark1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_Bookmark2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_Bookmark3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_Bookmark4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_Bookmark5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_Bookmark6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_Bookmark7 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_Bookmark8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_Bookmark9 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_Bookmark10 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_Bookmark11 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_Bookmark12 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_VerseList As System.Windows.Forms.MenuItem
    Friend WithEvents btnVerseLists As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuHelp_Keyboard As System.Windows.Forms.MenuItem
    Friend WithEvents btnKb As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSep03 As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuHelp_Download As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_Sep01 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_Home As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_Online As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' PrintDialog, PrintPreviewDialog and PageSetupDialog each work on a PrintDocument through
    ''' their Document property, and this is the one PrintDocument declared here.
    ''' </summary>
    Friend WithEvents pDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents pDlg As System.Windows.Forms.PrintDialog
    Friend WithEvents ppDlg As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents psDlg As System.Windows.Forms.PageSetupDialog
    ''' <summary>
    ''' A second ComboBox, apart from cboResult.
    ''' </summary>
    Friend WithEvents cbZoom As System.Windows.Forms.ComboBox
    Friend WithEvents cmnuChapter As System.Windows.Forms.ContextMenu
    Friend WithEvents miQuickSearch As System.Windows.Forms.MenuItem
    Friend WithEvents miQuickSearch_WholeBible As System.Windows.Forms.MenuItem
    Friend WithEvents miQuickSearch_OldTestament As System.Windows.Forms.MenuItem
    Friend WithEvents miQuickSearch_NewTestament As System.Windows.Forms.MenuItem
    Friend WithEvents miQuickSearch_Book As System.Windows.Forms.MenuItem
    Friend WithEvents miSearch As System.Windows.Forms.MenuItem
    Friend WithEvents miChapterSep00 As System.Windows.Forms.MenuItem
    Friend WithEvents miCopySelectedText As System.Windows.Forms.MenuItem
    Friend WithEvents miCopySelectedRtf As System.Windows.Forms.MenuItem
    Friend WithEvents miChapterSep01 As System.Windows.Forms.MenuItem
    Friend WithEvents miCopyAllText As System.Windows.Forms.MenuItem
    Friend WithEvents miCopyAllRtf As System.Windows.Forms.MenuItem
    Friend WithEvents pbLogo As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A HelpProvider attaches help strings or topics to controls through its Set methods.
    ''' </summary>
    Friend WithEvents hpBible As System.Windows.Forms.HelpProvider
#End Region
End Class
End Namespace
