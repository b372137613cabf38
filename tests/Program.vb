''' <summary>Starts the program once, the way Main does, and reaches into it as a user would.</summary>
Public Module TestProgram
    Public Sub Start()
        Ui.Run(Sub()
                   If gApp Is Nothing Then
                       gApp = New frmBible
                       gApp.Show()
                   End If
               End Sub)
    End Sub

    ''' <summary>Clicks the chapter node with this "book:chapter" tag in the tree.</summary>
    Public Sub OpenChapter(ByVal strTag As String)
        Start()
        Ui.Run(Sub()
                   For Each nodTestament As TreeNode In gApp.tvwChapter.Nodes
                       For Each nodBook As TreeNode In nodTestament.Nodes
                           For Each nodChapter As TreeNode In nodBook.Nodes
                               If CStr(nodChapter.Tag) = strTag Then gApp.tvwChapter.SelectedNode = nodChapter
                           Next
                       Next
                   Next
               End Sub)
    End Sub

    Public Sub SetBible(ByVal item As Func(Of MenuItem))
        Start()
        Ui.Run(Sub() item().PerformClick())
    End Sub

    Public Function ReaderText() As String
        Return Ui.Get(Function() gApp.rtfChapter.Text)
    End Function

    Public Function SelectedTag() As String
        Return Ui.Get(Function() CStr(gApp.tvwChapter.SelectedNode.Tag))
    End Function
End Module
