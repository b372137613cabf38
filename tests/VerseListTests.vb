''' <summary>
''' Drives the verse-list window end to end through Ui. Each test selects the English Bible, opens
''' the window from the main menu and fetches the form object on the UI thread. Clicks and
''' assertions run inside Ui.Run. Steps that open a modal dialog are set up beforehand with WhenOpen
''' or Answer, because PerformClick does not return until that dialog closes. Results in the main
''' window are checked through gApp's chapter text and SelectedTag, and the second test deletes the
''' list it created so the window ends with one list again.
''' </summary>
Public Class VerseListTests
    ''' <summary>
    ''' The menu click must show the window without blocking, otherwise Run would not return and
    ''' OpenForm would find nothing.
    ''' </summary>
    Private Shared Function OpenVerseLists() As frmVerseList
        TestProgram.SetBible(Function() gApp.miBibles_English)
        Ui.Run(Sub() gApp.mnuBible_VerseList.PerformClick())
        Return Ui.Get(Function() Ui.OpenForm(Of frmVerseList)())
    End Function

    ''' <summary>Clicks + and picks book, chapter and verse in frmVerse (book 0: presses Esc); returns the preview.</summary>
    Private Shared Function PickVerse(ByVal fList As frmVerseList, ByVal intBook As Integer, Optional ByVal intChapter As Integer = 0, Optional ByVal intVerse As Integer = 0) As String
        ' Written by the dialog callback on the UI thread and read after Run returns, so it is
        ' Nothing when book 0 is passed.
        Dim strPreview As String = Nothing
        ' Registered before the click because btnPlus shows frmVerse modally, and Run returns only
        ' after the timer has found the dialog and this callback has closed it.
        Ui.WhenOpen("frmVerse", Sub(frm)
                                    Dim fVerse As frmVerse = DirectCast(frm, frmVerse)
                                    If intBook > 0 Then
                                        ' The arguments are 1-based and the combo indices are
                                        ' 0-based, so PickVerse(fList, 43, 3, 4) selects items 42,
                                        ' 2 and 3.
                                        fVerse.cbBook.SelectedIndex = intBook - 1
                                        fVerse.cbChapter.SelectedIndex = intChapter - 1
                                        fVerse.cbVerse.SelectedIndex = intVerse - 1
                                        strPreview = fVerse.rtbVerse.Text
                                    End If
                                    If intBook > 0 Then
                                        fVerse.btnSelect.PerformClick()
                                    Else
                                        ' Sends the key straight to the book combo's
                                        ' ProcessKeyMessage, as if typed, with nothing selected,
                                        ' so no verse is added.
                                        Ui.Invoke(fVerse.cbBook, "ProcessKeyMessage", Message.Create(fVerse.cbBook.Handle, &H102, New IntPtr(27), IntPtr.Zero))
                                    End If
                                End Sub)
        Ui.Run(Sub() fList.btnPlus.PerformClick())
        Return strPreview
    End Function

    ''' <summary>
    ''' For a built-in list, Edit leaves the button reading "Add" and Delete leaves the one list in
    ''' place. Double-clicking the third item, Joh-3:4, and then pressing Cancel still moves the
    ''' main window.
    ''' </summary>
    <Fact>
    Public Sub BuiltInListsAreReadOnlyAndDoubleClickJumpsToTheVerse()
        Dim fList As frmVerseList = OpenVerseLists()
        Ui.Run(Sub()
                   Assert.Equal("Wisdom for every day", fList.tbTitle.Text)
                   Assert.Equal(New String() {"Pro-1:1", "Pro-3:2", "Joh-3:4"}, fList.lvVerse.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
                   fList.btnEdit.PerformClick()
                   Assert.Equal("Add", fList.btnAdd.Text)
                   fList.btnDelete.PerformClick()
                   Assert.Equal(1, fList.cbVerseLists.Items.Count)
                   fList.lvVerse.Items(2).Selected = True
                   Ui.Raise(fList.lvVerse, "OnDoubleClick", EventArgs.Empty)
                   fList.btnCancel.PerformClick()
               End Sub)
        ' Read after Run returns; book 43, chapter 3 is the same book that PickVerse(43, 3, 4)
        ' turns into Joh.
        Assert.Equal("43:3", SelectedTag())
    End Sub

    <Fact>
    Public Sub AddPickOrderSaveShowAndDeleteAList()
        Dim fList As frmVerseList = OpenVerseLists()
        Ui.Run(Sub()
                   fList.btnAdd.PerformClick()
                   Assert.Equal("Update", fList.btnAdd.Text)
                   fList.tbTitle.Text = "Morning"
                   fList.rtbNotes.Text = "Read before breakfast."
               End Sub)
        ' Items appear in pick order, Joh, Pro, Gen, until Order sorts them by book.
        Assert.Contains("3:4", PickVerse(fList, 43, 3, 4))
        PickVerse(fList, 20, 3, 2)
        PickVerse(fList, 1, 1, 1)
        ' The cancelled pick adds nothing, so three items remain.
        PickVerse(fList, 0)
        Ui.Run(Sub()
                   Assert.Equal(New String() {"Joh-3:4", "Pro-3:2", "Gen-1:1"}, fList.lvVerse.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
                   fList.btnOrder.PerformClick()
                   Assert.Equal(New String() {"Gen-1:1", "Pro-3:2", "Joh-3:4"}, fList.lvVerse.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
                   ' Trace: Gen, Pro, Joh, then removing Gen leaves Pro, Joh; Up on Joh gives Joh,
                   ' Pro; Down on Joh gives Pro, Joh.
                   fList.lvVerse.Items(0).Selected = True
                   fList.btnMinus.PerformClick()
                   fList.lvVerse.Items(1).Selected = True
                   fList.btnUp.PerformClick()
                   Assert.Equal("Joh-3:4", fList.lvVerse.Items(0).Text)
                   fList.btnDown.PerformClick()
                   Assert.Equal("Joh-3:4", fList.lvVerse.Items(1).Text)
                   ' A second Add click, with the button reading "Update", saves the list as the
                   ' second entry. Its success box gets OK because no answer is queued.
                   fList.btnAdd.PerformClick()
                   Assert.Equal(2, fList.cbVerseLists.Items.Count)
                   fList.cbVerseLists.SelectedIndex = 1
                   Assert.Equal("Morning", fList.tbTitle.Text)
                   Assert.Equal(2, fList.lvVerse.Items.Count)
                   fList.btnOk.PerformClick()
                   Assert.StartsWith("Morning", gApp.rtfChapter.Text)
                   Assert.Contains("Read before breakfast.", gApp.rtfChapter.Text)
                   Assert.Contains("Joh-3:4 For love gave", gApp.rtfChapter.Text)
               End Sub)
        Assert.Contains(Ui.Asked, Function(q) q.EndsWith("Verse List: Morning has been created successfully !!!"))
        fList = OpenVerseLists()
        ' Queued before the Delete click because Delete asks in a message box, which takes this
        ' Yes.
        Ui.Answer(DialogResult.Yes)
        Ui.Run(Sub()
                   fList.cbVerseLists.SelectedIndex = 1
                   fList.btnDelete.PerformClick()
                   Assert.Equal(1, fList.cbVerseLists.Items.Count)
                   fList.Close()
               End Sub)
    End Sub
End Class
