' Stand-in for the outside RTBExVB.RichTextBoxEx control, which is not available here. It is a
' RichTextBox with the two printing members the program calls: FormatRange lays the text out page
' by page on a print Graphics, and FormatRangeDone ends the print job. Its Find selects the match,
' as Windows' RichTextBox does and Mono's does not, so Find and Find Next show what they found, and
' finds nothing for an empty string, where Mono's fails.
Imports System.Drawing.Printing

Namespace RTBExVB
Public Class RichTextBoxEx
    Inherits System.Windows.Forms.RichTextBox

    ' The text of the job being printed, taken at its first page and released by FormatRangeDone.
    Private mstrJobText As String
    Private mblnMeasuring As Boolean

    ''' <summary>
    ''' Lays out the text from charFrom (up to charTo) inside e.MarginBounds, paragraph by paragraph
    ''' in each paragraph's font and colour, and draws it unless measureOnly. Returns the index of
    ''' the first character that did not fit on the page.
    ''' </summary>
    Public Function FormatRange(ByVal measureOnly As Boolean, ByVal e As PrintPageEventArgs, ByVal charFrom As Integer, ByVal charTo As Integer) As Integer
        If mstrJobText Is Nothing Then mstrJobText = Text
        If charTo > mstrJobText.Length Then charTo = mstrJobText.Length
        Dim area As Rectangle = e.MarginBounds
        Dim sngTop As Single = area.Top
        Dim intPos As Integer = charFrom
        Dim intSelStart As Integer = SelectionStart
        Dim intSelLength As Integer = SelectionLength
        Dim fmt As New StringFormat

        mblnMeasuring = True
        Try
            Do While intPos < charTo
                Dim intEnd As Integer = mstrJobText.IndexOf(vbLf, intPos)
                If intEnd < 0 OrElse intEnd > charTo Then intEnd = charTo
                Dim strPara As String = mstrJobText.Substring(intPos, intEnd - intPos)
                ' The last character of a paragraph carries the verse text's font and colour.
                [Select](Math.Max(intPos, intEnd - 1), 1)
                Dim fnt As Font = If(SelectionFont, Font)
                Dim intFitted, intLines As Integer
                Dim szPara As SizeF = e.Graphics.MeasureString(If(strPara = "", " ", strPara), fnt,
                    New SizeF(area.Width, area.Bottom - sngTop), fmt, intFitted, intLines)
                If intFitted = 0 Then Exit Do
                If strPara = "" Then intFitted = 0
                If Not measureOnly Then
                    Using brText As New SolidBrush(SelectionColor)
                        e.Graphics.DrawString(strPara.Substring(0, intFitted), fnt, brText,
                            New RectangleF(area.Left, sngTop, area.Width, szPara.Height), fmt)
                    End Using
                End If
                sngTop += szPara.Height
                If intFitted < strPara.Length Then intPos += intFitted : Exit Do
                intPos = intEnd + 1
            Loop
        Finally
            [Select](intSelStart, intSelLength)
            mblnMeasuring = False
            fmt.Dispose()
        End Try
        Return Math.Min(intPos, charTo)
    End Function

    ''' <summary>
    ''' Ends the print job: the next FormatRange starts a new job from the current text.
    ''' </summary>
    Public Sub FormatRangeDone()
        mstrJobText = Nothing
    End Sub

    Public Overloads Function Find(ByVal str As String, ByVal start As Integer, ByVal options As RichTextBoxFinds) As Integer
        If str = "" Then Return -1
        Dim intAt As Integer = MyBase.Find(str, start, options)
        If intAt > -1 AndAlso (options And RichTextBoxFinds.NoHighlight) = 0 Then [Select](intAt, str.Length)
        Return intAt
    End Function

    ' The selection moves while pages are laid out; the form does not hear of it.
    Protected Overrides Sub OnSelectionChanged(ByVal e As EventArgs)
        If Not mblnMeasuring Then MyBase.OnSelectionChanged(e)
    End Sub
End Class
End Namespace
