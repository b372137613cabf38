Namespace Bible
Partial Class frmBible
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents mnuTools As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTools_Options As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_HelpTopics As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_Sep00 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_About As System.Windows.Forms.MenuItem
    Friend WithEvents tvwChapter As System.Windows.Forms.TreeView
    Friend WithEvents sbrMain As System.Windows.Forms.StatusBar
    Friend WithEvents rtfChapter As RTBExVB.RichTextBoxEx
    Friend WithEvents mnuBible_Sep03 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_Sep00 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_PreviousBook As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_NextBook As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_Sep01 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_PreviousChapter As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_NextChapter As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_Sep02 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_SearchResult As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_SearchResult_Show As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_SearchResult_Clear As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_SearchResult_Sep00 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_SearchResult_Previous As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_SearchResult_Next As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_Bookmarks_Sep00 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBible_Bookmarks_Clear As System.Windows.Forms.MenuItem
    Friend WithEvents tbrMain As System.Windows.Forms.ToolBar
    Friend WithEvents btnPreviousBook As System.Windows.Forms.ToolBarButton
    Friend WithEvents imglstNormal As System.Windows.Forms.ImageList
    Friend WithEvents btnNextBook As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnPreviousChapter As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnNextChapter As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSep00 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSep01 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSearch As System.Windows.Forms.ToolBarButton
#End Region

End Class
End Namespace
