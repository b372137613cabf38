''' <summary>Every screen of the program can be made from its resources.</summary>
Public Class FormsTests
    <Fact>
    Public Sub EveryFormIsMadeFromItsResources()
        TestProgram.Start()
        Ui.Run(Sub()
                   ' Each form is built and disposed in turn, and its Name must equal its class
                   ' name.
                   For Each frm As Form In New Form() {New frmBible, New frmAbout, New frmFind, New frmKeyboard, New frmOptions, New frmSearch, New frmSplash, New frmVerse, New frmVerseList}
                       Assert.Equal(frm.GetType().Name, frm.Name)
                       frm.Dispose()
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub TamilBibleFontIsSeen()
        ' When no font of that name is installed, the name reported back differs, so this checks
        ' that the font is present.
        Using fnt As New Font("Tamil Bible", 12)
            Assert.Equal("Tamil Bible", fnt.Name)
        End Using
    End Sub
End Class
