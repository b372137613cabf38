' Lets the user search the chapter text shown in gApp.rtfChapter, either stepping through matches
' one at a time or highlighting every occurrence at once. Load sets the search box font and
' language label from gBible, and the language checkbox can switch them later. FindText uses that
' label to choose the search options and keeps its place in gApp.mintPos between clicks. gblnFind
' is True while the form is open, and on close the main window's Find Next menu is enabled only if
' a search string was stored.
Imports System.Text
Imports System.Windows.Forms
Imports Bible.Main

Namespace Bible
Public Class frmFind

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Compare mode opens in Tamil and is the only case that enables the language toggle, so the
    ''' user can switch between the two texts being compared.
    ''' </summary>
    Private Sub frmFind_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gblnFind = True
        Select Case gBible
            Case gcintEnglish
                cboFind.Font = New Font("Georgia", 8.25, FontStyle.Regular)
                chkLanguage.Text = "English"

            Case gcintTamil
                cboFind.Font = New Font("Tamil Bible", 10.25, FontStyle.Regular)
                chkLanguage.Text = "Tamil"

            Case gcintCompare
                cboFind.Font = New Font("Tamil Bible", 10.25, FontStyle.Regular)
                chkLanguage.Text = "Tamil"
                chkLanguage.Enabled = True

        End Select
    End Sub

    ''' <summary>
    ''' gApp.mstrFind is only assigned by FindText, so Find Next stays disabled if the user closed
    ''' the form without ever clicking Find Next.
    ''' </summary>
    Private Sub frmFind_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If gApp.mstrFind <> "" Then
            gApp.mnuEdit_FindNext.Enabled = True
        Else
            gApp.mnuEdit_FindNext.Enabled = False
        End If
        gblnFind = False
    End Sub

    ''' <summary>
    ''' An empty search box disables both search buttons, so FindText and btnFindAll_Click never
    ''' search for an empty string from here.
    ''' </summary>
    Private Sub cboFind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFind.TextChanged
        If Not cboFind.Text = "" Then
            Me.btnFindNext.Enabled = True
            Me.btnFindAll.Enabled = True
            cboFind.Refresh()
        Else
            Me.btnFindNext.Enabled = False
            Me.btnFindAll.Enabled = False
        End If
    End Sub

    Private Sub chkLanguage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLanguage.CheckedChanged
        If chkLanguage.Checked = True Then
            cboFind.Font = New Font("Tamil Bible", 10.25, FontStyle.Regular)
            chkLanguage.Text = "Tamil"
        Else
            cboFind.Font = New Font("Georgia", 8.25, FontStyle.Regular)
            chkLanguage.Text = "English"
        End If
    End Sub

    Private Sub btnFindNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindNext.Click
        If FindText() = False Then
            MsgBox("Can not find the search string !!!", MsgBoxStyle.Exclamation, "::: Find :::...")
        End If
    End Sub

    ''' <summary>
    ''' Returns True and advances gApp.mintPos past the match. For example, "God" found at index 10
    ''' leaves mintPos at 13. On a miss, mintPos is left unchanged.
    ''' </summary>
    Private Function FindText() As Boolean
        Dim intCount As Integer
        Dim objFind As RichTextBoxFinds

        ' If this option is not selected, the search continues from where the previous match
        ' ended.
        If rbBegining.Checked = True Then
            gApp.mintPos = 0
        End If

        gApp.mstrFind = cboFind.Text

        ' The label text, set by Load and the language checkbox, decides the options: whole-word
        ' and match-case apply only to English searches.
        If chkLanguage.Text = "English" Then
            If chkMatchWholeWord.Checked = True Then
                If chkMatchCase.Checked = True Then
                    objFind = RichTextBoxFinds.WholeWord Or RichTextBoxFinds.MatchCase
                Else
                    objFind = RichTextBoxFinds.WholeWord
                End If
            Else
                If chkMatchCase.Checked = True Then
                    objFind = RichTextBoxFinds.MatchCase
                Else
                    objFind = RichTextBoxFinds.None
                End If
            End If
        Else
            objFind = RichTextBoxFinds.None
        End If

        intCount = gApp.rtfChapter.Find(gApp.mstrFind, gApp.mintPos, objFind)

        If intCount > -1 Then
            gApp.mintPos = intCount + cboFind.Text.Length
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The first Find ignores the search options and is used only to test whether any match exists
    ''' before the RTF is rewritten.
    ''' </summary>
    Private Sub btnFindAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindAll.Click
        Dim intCount As Integer

        intCount = gApp.rtfChapter.Find(cboFind.Text, 0, RichTextBoxFinds.None)

        If intCount > -1 Then

            ' Colours the last character yellow before the RTF markup is copied.
            gApp.rtfChapter.SelectionStart = gApp.rtfChapter.Text.Length - 1
            gApp.rtfChapter.SelectionLength = 1
            gApp.rtfChapter.SelectionColor = Color.Yellow

            Dim data As New System.Text.StringBuilder
            data.Append(gApp.rtfChapter.Rtf)
            If gBible = gcintCompare Then
                ' Every case-sensitive occurrence in the RTF text is wrapped; the trailing space
                ' ends the control word.
                ReplaceRtfText(data, cboFind.Text, "\highlight4" & cboFind.Text & "\highlight0 ")
            Else
                ReplaceRtfText(data, cboFind.Text, "\highlight3" & cboFind.Text & "\highlight0 ")
            End If
            gApp.rtfChapter.Rtf = data.ToString()
        End If

    End Sub
End Class
End Namespace
