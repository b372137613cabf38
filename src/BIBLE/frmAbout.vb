' Runs an About window whose tabs are filled once on load and then animated by one timer. Load
' writes the license, version, credits and mail texts, fills the system-information labels through
' GetInfo, and only then enables tmrAbout. Each tick reads the selected tab index and animates
' just that tab, so the picture pulse, colour cycling, credit scrolling and information refresh
' all share one clock and pause while their tab is hidden. Click and key handlers close the form,
' toggle the credits view, or hand mail and web addresses to the shell.
Imports System.Drawing.Drawing2D

Namespace Bible
Public Class frmAbout

    ''' <summary>
    ''' Graphics bound to the picture box, created on load and disposed on close; ticks draw on it
    ''' directly, so what is drawn is not kept when the control repaints.
    ''' </summary>
    Private grAbout As Graphics
    Private rcAbout As RectangleF
    ''' <summary>
    ''' iInset is the current pulse offset in pixels; iBug counts ticks for the bug-report blink.
    ''' </summary>
    Private iInset, iBug As Integer
    ''' <summary>
    ''' Pulse direction: True raises iInset so the image shrinks, False lowers it so the image
    ''' grows.
    ''' </summary>
    Private bShrinking As Boolean
    ''' <summary>
    ''' Tick counter for the Info tab's refresh schedule.
    ''' </summary>
    Private iRefresh As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        bShrinking = True : iBug = 0 : iRefresh = 0
        grAbout = pbAbout.CreateGraphics
        grAbout.SmoothingMode = SmoothingMode.AntiAlias

        tbLicense.Text = "You can freely use and distribute this software." + vbCrLf + vbCrLf _
                       + "You have received freely, freely give. Matthew 10:8 [NKJV]" + vbCrLf + vbCrLf _
                       + "Lampstand Ministries grants you a licence to use " _
                       + "this software free of charge for an unlimited time " _
                       + "on unlimited number computers." + vbCrLf + vbCrLf _
                       + "Since this software is provided free of charge, it is provided " _
                       + "on an 'AS IS' basis, without warrenty of any kind." + vbCrLf + vbCrLf _
                       + "Distribution or reproduction of this software for money is illegal."

        ' The release date shown is the executable file's last write time, so it changes whenever
        ' that file is rewritten.
        Dim MDate As DateTime = IO.File.GetLastWriteTime(Application.ExecutablePath)
        lblVer.Text = "The Holy Bible - Tamil-English" + vbCrLf _
                    + "Version 4.0.2" + vbCrLf _
                    + "Released on - " + Format(MDate, "MMMM dd, yyyy")

        lblScroll.Text = "Arden Holt - Canada" + vbCrLf + "======================" + vbCrLf + vbCrLf _
                       + "Old Testament - Tamil text typed by:" + vbCrLf + "Bram Keller - Germany" + vbCrLf _
                       + "Corin Vale - Germany" + vbCrLf + "Dana Mirrow - Germany" + vbCrLf + _
                       "Elin Parr - Germany" + vbCrLf + "Fara Quill - Canada" + vbCrLf + _
                       "Gwen Rusk - Germany" + vbCrLf + "H. Lorne - India" + vbCrLf + vbCrLf _
                       + "New Testament - Tamil text typed by:" + vbCrLf + _
                       "Bram Keller - Germany" + vbCrLf + "Ivy Sorel - Canada" + vbCrLf + _
                       "Elin Parr - Germany" + vbCrLf + "Fara Quill - Canada" + vbCrLf + _
                       "Gwen Rusk - Germany" + vbCrLf + vbCrLf _
                       + "Our Special Thanks to:" + vbCrLf + "J. Wren Abbot - India" + vbCrLf + vbCrLf _
                       + "Programming:" + vbCrLf + "L. Oren Pike - India" + vbCrLf + vbCrLf _
                       + "- -- --- <<<·>>> --- -- -"

        lblBug.Text = "Please report any bugs to the following e-mail address. We also welcome your ideas and feedback about this software."
        lblBugMail.Text = "To: feedback@lampstand.example" + vbCrLf + _
                          "Subject: Bug Report" + vbCrLf

        ' Info labels are filled before the timer starts, so the Info tab has values before its
        ' first periodic refresh.
        GetInfo()
        tmrAbout.Enabled = True

    End Sub

    Private Sub frmAbout_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Stop the timer before disposing grAbout, so a pending tick cannot draw on a disposed Graphics.
        tmrAbout.Enabled = False : grAbout.Dispose()
    End Sub

    Private Sub frmAbout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Me.Close()
    End Sub

    Private Sub frmAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Close()
    End Sub

    Private Sub lblGreet_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGreet.MouseHover
        ' Rnd returns at least 0 and less than 1, so each channel stays within FromArgb's 0 to 255
        ' range after rounding to an Integer.
        lblGreet.ForeColor = Color.FromArgb(Rnd() * &HFF, Rnd() * &HFF, Rnd() * &HFF)
    End Sub

    Private Sub lblGreet_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGreet.MouseLeave
        lblGreet.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' lblVer.Visible serves as the state. While the version is shown, a click switches to the
    ''' scrolling credits and hides lblCredits. A later click on the credits or their panel switches
    ''' back.
    ''' </summary>
    Private Sub lblCredits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblScroll.Click, lblCredits.Click, pnlScroll.Click
        If lblVer.Visible = True Then

            lblVer.Visible = False
            lblScroll.Visible = True
            lblCredits.Visible = False

        Else

            lblScroll.Visible = False
            lblVer.Visible = True
            lblCredits.Visible = True

        End If
    End Sub

    Private Sub tmrAbout_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrAbout.Tick
        ' Only the selected tab is animated; an index with no Case does nothing on a tick.
        Select Case tabAbout.SelectedIndex

            Case 0
                If bShrinking = True Then : iInset += 1 : Else : iInset -= 1 : End If
                ' iInset swings between -7 and 4 and reverses at each end. Negative values draw the
                ' picture larger than the box and positive values draw it smaller, e.g. iInset=4 gives
                ' 292x192 at (4,4) and iInset=-7 gives 314x214 at (-7,-7).
                If iInset > 3 Or iInset < -6 Then bShrinking = Not (bShrinking)
                ' The rectangle is rebuilt from the current inset on every tick, and the
                ' background image is drawn into it over the box's surface.
                rcAbout.X = Me.ClientRectangle.X + iInset : rcAbout.Y = Me.ClientRectangle.Y + iInset
                rcAbout.Width = pbAbout.Width - iInset * 2 : rcAbout.Height = pbAbout.Height - iInset * 2
                grAbout.DrawImage(pbAbout.BackgroundImage, rcAbout)

            Case 1
                lblLicense.ForeColor = Color.FromArgb(Rnd() * &HFF, Rnd() * &HFF, Rnd() * &HFF)

            Case 2
                ' Channels up to 128 keep the header colour dark. The same colour is reused for
                ' the thanks text and, at each bounce, for the bouncing label.
                lblHead.BackColor = Color.FromArgb(Rnd() * &H80, Rnd() * &H80, Rnd() * &H80)
                lblThanks.ForeColor = lblHead.BackColor
                ' lblCredits.Tag holds the bounce direction: True moves the label down one pixel
                ' per tick, False moves it up.
                If lblCredits.Tag Then
                    lblCredits.Top += 1
                Else
                    lblCredits.Top -= 1
                End If

                ' Past the bottom of the panel the label turns upward and shows the staff caption.
                ' At or above the top it turns downward and shows the web address.
                If lblCredits.Top > pnlScroll.Height - lblCredits.Height Then
                    lblCredits.Tag = False : lblCredits.BackColor = lblHead.BackColor
                    lblCredits.Text = "Lampstand Ministries Staff"
                End If

                If lblCredits.Top <= 0 Then
                    lblCredits.Tag = True : lblCredits.BackColor = lblHead.BackColor
                    lblCredits.Text = "http://www.lampstand.example"
                End If

                ' Credits scroll only while they are shown. Once the label's bottom edge is above
                ' the panel, with Top below minus its height, it restarts at the panel's bottom
                ' edge in the current header colour. Both assignments belong to the single-line
                ' If.
                If lblVer.Visible = False Then
                    lblScroll.Top -= 1
                    If lblScroll.Top < -lblScroll.Height Then _
                        lblScroll.Top = pnlScroll.Height : lblScroll.ForeColor = lblHead.BackColor
                End If

            Case 4
                ' iBug cycles through 1 to 15: the text is red for counts 1 through 9 and black
                ' for 10 through 15. At 15 the count resets to 0, so the next tick gives 1 and red
                ' again. That makes the text red for 9 ticks out of every 15.
                iBug += 1
                If iBug = 1 Then lblBug.ForeColor = Color.Red
                If iBug = 10 Then lblBug.ForeColor = Color.Black
                If iBug = 15 Then iBug = 0

            Case 5
                ' Display values refresh on every tenth tick (10, 20, up to 600). On tick 601 the
                ' run times refresh and the counter restarts, and that tick skips the display
                ' refresh because 601 Mod 10 is 1.
                iRefresh += 1
                If iRefresh Mod 10 = 0 Then GetDispInfo()
                If iRefresh > 600 Then GetRunTime() : iRefresh = 0

        End Select
    End Sub

    Private Sub lblBugMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBugMail.Click
        Process.Start("mailto:feedback@lampstand.example")
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Process.Start("mailto:feedback@lampstand.example")
    End Sub

    Private Sub llTC_Home_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llTC_Home.LinkClicked
        Process.Start("https://www.lampstand.example")
    End Sub

    Private Sub llTC_Download_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llTC_Download.LinkClicked
        Process.Start("https://www.lampstand.example/download-page/")
    End Sub

    Private Sub llTC_Online_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llTC_Online.LinkClicked
        Process.Start("https://www.scripture.example")
    End Sub

    Private Sub llTC_TamilBible_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llTC_TamilBible.LinkClicked
        Process.Start("https://www.scripturenet.example")
    End Sub

    Private Sub llTC_JR_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llTC_JR.LinkClicked
        Process.Start("https://www.hymns.lampstand.example")
    End Sub

    Private Sub llTC_eSword_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llTC_eSword.LinkClicked
        Process.Start("www.e-sword.net")
    End Sub

    Private Sub tbInfo_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GetInfo()
    End Sub

    Private Sub tbLicense_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLicense.TextChanged

    End Sub

    Private Sub lblHead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHead.Click

    End Sub

    Private Sub lblBug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBug.Click

    End Sub
    ''' <summary>
    ''' Fills the Info tab: the fixed facts of this machine, then the changing ones.
    ''' </summary>
    Private Sub GetInfo()
        lblI_OSVersion.Text = "OS Version : " & Environment.OSVersion.ToString
        lblI_Machine.Text = "Machine Name : " & Environment.MachineName
        lblI_Domain.Text = "Domain Name : " & Environment.UserDomainName
        lblI_User.Text = "User Name : " & Environment.UserName
        lblI_SysDir.Text = "System Directory : " & Environment.SystemDirectory
        lblI_Net.Text = ".Net Framework : " & Environment.Version.ToString
        ' The changing values are filled by the same routines the timer calls, so the first
        ' display matches later refreshes.
        GetDispInfo()
        GetRunTime()
    End Sub

    ''' <summary>
    ''' The values that change while the Info tab is shown: date and time, directory and memory.
    ''' </summary>
    Private Sub GetDispInfo()
        lblI_Today.Text = "Today : " & Format(Now, "dddd, dd MMMM, yyyy hh:mm:ss tt")
        lblI_CurDir.Text = "Current Directory : " & Environment.CurrentDirectory
        ' WorkingSet64 is in bytes and dividing by 1024 gives KB, e.g. 52,428,800 bytes shows as
        ' 51,200 KB.
        lblI_Mem.Text = "Memory used by this program : " & Format(Process.GetCurrentProcess.WorkingSet64 / 1024, "#,##0") & " KB"
    End Sub

    ''' <summary>
    ''' How long the system and this program have been running, as hours:minutes:seconds.
    ''' </summary>
    Private Sub GetRunTime()
        ' Masking with Integer.MaxValue clears the sign bit of TickCount, so the span is never
        ' negative, even after the counter wraps past its maximum.
        Dim tsSystem As TimeSpan = TimeSpan.FromMilliseconds(Environment.TickCount And Integer.MaxValue)
        ' Application runtime is the gap between the current local time and the process start
        ' time.
        Dim tsApp As TimeSpan = Now.Subtract(Process.GetCurrentProcess.StartTime)
        ' Hours come from Fix(TotalHours) rather than Hours, so spans over a day keep counting,
        ' e.g. 26.5 hours shows as 26:30:00.
        lblI_SysTime.Text = "System Runtime : " & Fix(tsSystem.TotalHours) & ":" & Format(tsSystem.Minutes, "00") & ":" & Format(tsSystem.Seconds, "00")
        lblI_AppTime.Text = "Application Runtime : " & Fix(tsApp.TotalHours) & ":" & Format(tsApp.Minutes, "00") & ":" & Format(tsApp.Seconds, "00")
    End Sub
End Class
End Namespace
