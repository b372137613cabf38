''' <summary>
''' Checks the Edit commands on the shared reader in the English Bible. It covers copying all the
''' text, a selection or the RTF to the clipboard. It also covers finding words through the Find
''' dialog, Find Next and the main form's own search fields, across chapter changes.
''' </summary>
Public Class EditTests
    <Fact>
    Public Sub CopyPutsTheSelectionOrTheChapterOnTheClipboard()
        TestProgram.SetBible(Function() gApp.miBibles_English)
        TestProgram.OpenChapter("19:23")
        Ui.Run(Sub()
                   gApp.mnuEdit_SelectAll.PerformClick()
                   Assert.True(gApp.mnuEdit_Copy.Enabled)
                   gApp.mnuEdit_Copy.PerformClick()
                   Assert.Equal(gApp.rtfChapter.Text, Clipboard.GetText())
                   ' Selects the first "shepherd", 8 characters long, so the context menu copy
                   ' must take just the selection and not the chapter.
                   gApp.rtfChapter.Select(gApp.rtfChapter.Text.IndexOf("shepherd"), 8)
                   gApp.miCopySelectedText.PerformClick()
                   Assert.Equal("shepherd", Clipboard.GetText())
                   gApp.miCopyAllRtf.PerformClick()
                   Assert.StartsWith("{\rtf", CStr(Clipboard.GetData(DataFormats.Rtf)))
               End Sub)
    End Sub

    <Fact>
    Public Sub FindNextFindAllAndF3FindInTheChapter()
        TestProgram.SetBible(Function() gApp.miBibles_English)
        TestProgram.OpenChapter("19:23")
        Ui.Run(Sub()
                   gApp.mnuEdit_Find.PerformClick()
                   ' A second Find click while the dialog is already open must not open another
                   ' one.
                   gApp.mnuEdit_Find.PerformClick()
                   Assert.Equal(1, Application.OpenForms.OfType(Of frmFind)().Count())
                   Dim fFind As frmFind = Ui.OpenForm(Of frmFind)()
                   fFind.cboFind.Text = "and"
                   fFind.chkMatchWholeWord.Checked = True
                   fFind.btnFindNext.PerformClick()
                   Dim intFirst As Integer = gApp.rtfChapter.SelectionStart
                   Assert.Equal("and", gApp.rtfChapter.SelectedText)
                   ' After the dialog is closed, Find Next stays enabled and moves on to an "and"
                   ' later than the first hit.
                   fFind.btnClose.PerformClick()
                   Assert.True(gApp.mnuEdit_FindNext.Enabled)
                   gApp.mnuEdit_FindNext.PerformClick()
                   Assert.True(gApp.rtfChapter.SelectionStart > intFirst)
                   Assert.Equal("and", gApp.rtfChapter.SelectedText)
                   gApp.mnuEdit_Find.PerformClick()
                   fFind = Ui.OpenForm(Of frmFind)()
                   Dim strText As String = gApp.rtfChapter.Text
                   fFind.cboFind.Text = "green"
                   fFind.btnFindAll.PerformClick()
                   ' Find All must leave the reader's words as they were, compared without
                   ' trailing whitespace.
                   Assert.Equal(strText.TrimEnd(), gApp.rtfChapter.Text.TrimEnd())
                   fFind.cboFind.Text = "absent"
                   ' Searching for a word the chapter lacks must bring up the not-found question,
                   ' which is looked for once the run is over.
                   fFind.btnFindNext.PerformClick()
                   fFind.Close()
               End Sub)
        Assert.Contains(Ui.Asked, Function(q) q.EndsWith("Can not find the search string !!!"))
        TestProgram.OpenChapter("1:1")
        Ui.Run(Sub()
                   ' Setting mstrFind and resetting mintPos directly drives Find Next with no
                   ' dialog involved.
                   gApp.mstrFind = "glad"
                   gApp.mintPos = 0
                   gApp.mnuEdit_FindNext.PerformClick()
                   Assert.Equal("glad", gApp.rtfChapter.SelectedText)
               End Sub)
        TestProgram.OpenChapter("39:4")
        Ui.Run(Sub()
                   ' mintPos is left as the search in 1:1 set it, yet Find Next still has to find
                   ' "the" in 39:4.
                   gApp.mstrFind = "the"
                   gApp.mnuEdit_FindNext.PerformClick()
                   Assert.Equal("the", gApp.rtfChapter.SelectedText)
               End Sub)
    End Sub
End Class
