' Tracks whether the keyboard window is open through gblnKb and lets Escape dismiss it.
Imports Bible.Main
Imports System.Windows.Forms

Namespace Bible
Public Class frmKeyboard
    Private Sub frmKeyboard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gblnKb = True
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Escape closes the window.
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Clears the flag set on load, so gblnKb is True only while this form is open.
    ''' </summary>
    Private Sub frmKeyboard_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        gblnKb = False
    End Sub
End Class
End Namespace
