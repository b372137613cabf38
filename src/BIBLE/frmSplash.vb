' Splash form that, once shown, opens and closes the "B" and "V" connections in turn while
' reporting progress. Only after that does it start the timer, which blinks the status label and
' closes the form after enough ticks.
Imports System.Data.OleDb
Namespace Bible
Public Class frmSplash
    Private mbytCount As Byte
    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shown explicitly so the splash is visible while the connection work below blocks Load.
        Me.Show()
        mbytCount = 0
        lblStatus.Text = "Connection Databases ..."
        lblStatus.Text = "Loading Bibles ..."
        Application.DoEvents()
        Dim cnn As OleDbConnection
        cnn = StartConnection("B")
        CloseConnection(cnn)
        lblStatus.Text = "Loading Verse List ..."
        Application.DoEvents()
        cnn = StartConnection("V")
        CloseConnection(cnn)
        lblStatus.Text = "Initializing ..."
        Application.DoEvents()
        tmrSplash.Enabled = True
    End Sub
    Private Sub tmrSplash_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSplash.Tick
        If lblStatus.ForeColor.Equals(Color.LightGoldenrodYellow) Then
            lblStatus.ForeColor = Color.Olive
        Else
            lblStatus.ForeColor = Color.LightGoldenrodYellow
        End If
        Application.DoEvents()
        mbytCount += 1
        ' Each tick flips the colour once, so the form closes on the 26th tick.
        If mbytCount > 25 Then
            tmrSplash.Enabled = False
            Me.Close()
        End If
    End Sub
End Class
End Namespace
