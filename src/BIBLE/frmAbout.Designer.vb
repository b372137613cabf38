Namespace Bible
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.tmrAbout = New System.Windows.Forms.Timer(Me.components)
        Me.tabAbout = New System.Windows.Forms.TabControl
        Me.tpAbout = New System.Windows.Forms.TabPage
        Me.pbAbout = New System.Windows.Forms.PictureBox
        Me.tpLicense = New System.Windows.Forms.TabPage
        Me.tbLicense = New System.Windows.Forms.TextBox
        Me.lblLicense = New System.Windows.Forms.Label
        Me.tpCredits = New System.Windows.Forms.TabPage
        Me.lblThanks = New System.Windows.Forms.Label
        Me.lblHead = New System.Windows.Forms.Label
        Me.gbCredits = New System.Windows.Forms.GroupBox
        Me.pnlScroll = New System.Windows.Forms.Panel
        Me.lblCredits = New System.Windows.Forms.Label
        Me.lblVer = New System.Windows.Forms.Label
        Me.lblScroll = New System.Windows.Forms.Label
        Me.lblGreet = New System.Windows.Forms.Label
        Me.tpWeb = New System.Windows.Forms.TabPage
        Me.pnlWeb = New System.Windows.Forms.Panel
        Me.lblDesc1 = New System.Windows.Forms.Label
        Me.lblDesc2 = New System.Windows.Forms.Label
        Me.lblD6 = New System.Windows.Forms.Label
        Me.llTC_eSword = New System.Windows.Forms.LinkLabel
        Me.lblD5 = New System.Windows.Forms.Label
        Me.llTC_JR = New System.Windows.Forms.LinkLabel
        Me.lblSep = New System.Windows.Forms.Label
        Me.lblD4 = New System.Windows.Forms.Label
        Me.llTC_TamilBible = New System.Windows.Forms.LinkLabel
        Me.lblD3 = New System.Windows.Forms.Label
        Me.llTC_Online = New System.Windows.Forms.LinkLabel
        Me.lblD2 = New System.Windows.Forms.Label
        Me.llTC_Download = New System.Windows.Forms.LinkLabel
        Me.lblD1 = New System.Windows.Forms.Label
        Me.llTC_Home = New System.Windows.Forms.LinkLabel
        Me.tpBug = New System.Windows.Forms.TabPage
        Me.btnSend = New System.Windows.Forms.Button
        Me.lblLine = New System.Windows.Forms.Label
        Me.lblBugMail = New System.Windows.Forms.Label
        Me.lblBug = New System.Windows.Forms.Label
        Me.lblBg = New System.Windows.Forms.Label
        Me.tpInfo = New System.Windows.Forms.TabPage
        Me.pnlInfo = New System.Windows.Forms.Panel
        Me.lblI_Line = New System.Windows.Forms.Label
        Me.lblI_SysTime = New System.Windows.Forms.Label
        Me.lblI_Net = New System.Windows.Forms.Label
        Me.lblI_Mem = New System.Windows.Forms.Label
        Me.lblI_AppTime = New System.Windows.Forms.Label
        Me.lblI_CurDir = New System.Windows.Forms.Label
        Me.lblI_SysDir = New System.Windows.Forms.Label
        Me.lblI_User = New System.Windows.Forms.Label
        Me.lblI_Domain = New System.Windows.Forms.Label
        Me.lblI_Machine = New System.Windows.Forms.Label
        Me.lblI_OSVersion = New System.Windows.Forms.Label
        Me.lblI_Today = New System.Windows.Forms.Label
        Me.tabAbout.SuspendLayout()
        Me.tpAbout.SuspendLayout()
        CType(Me.pbAbout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpLicense.SuspendLayout()
        Me.tpCredits.SuspendLayout()
        Me.gbCredits.SuspendLayout()
        Me.pnlScroll.SuspendLayout()
        Me.tpWeb.SuspendLayout()
        Me.pnlWeb.SuspendLayout()
        Me.tpBug.SuspendLayout()
        Me.tpInfo.SuspendLayout()
        Me.pnlInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrAbout
        '
        '
        'tabAbout
        '
        Me.tabAbout.Controls.Add(Me.tpAbout)
        Me.tabAbout.Controls.Add(Me.tpLicense)
        Me.tabAbout.Controls.Add(Me.tpCredits)
        Me.tabAbout.Controls.Add(Me.tpWeb)
        Me.tabAbout.Controls.Add(Me.tpBug)
        Me.tabAbout.Controls.Add(Me.tpInfo)
        Me.tabAbout.HotTrack = True
        Me.tabAbout.Location = New System.Drawing.Point(8, 8)
        Me.tabAbout.Name = "tabAbout"
        Me.tabAbout.SelectedIndex = 0
        Me.tabAbout.ShowToolTips = True
        Me.tabAbout.Size = New System.Drawing.Size(324, 240)
        Me.tabAbout.TabIndex = 0
        '
        'tpAbout
        '
        Me.tpAbout.Controls.Add(Me.pbAbout)
        Me.tpAbout.Location = New System.Drawing.Point(4, 22)
        Me.tpAbout.Name = "tpAbout"
        Me.tpAbout.Size = New System.Drawing.Size(316, 214)
        Me.tpAbout.TabIndex = 0
        Me.tpAbout.Text = "About"
        '
        'pbAbout
        '
        Me.pbAbout.BackgroundImage = My.Resources.Resources.splash_screen_2019
        Me.pbAbout.Location = New System.Drawing.Point(8, 8)
        Me.pbAbout.Name = "pbAbout"
        Me.pbAbout.Size = New System.Drawing.Size(300, 200)
        Me.pbAbout.TabIndex = 0
        Me.pbAbout.TabStop = False
        '
        'tpLicense
        '
        Me.tpLicense.Controls.Add(Me.tbLicense)
        Me.tpLicense.Controls.Add(Me.lblLicense)
        Me.tpLicense.Location = New System.Drawing.Point(4, 22)
        Me.tpLicense.Name = "tpLicense"
        Me.tpLicense.Size = New System.Drawing.Size(316, 214)
        Me.tpLicense.TabIndex = 1
        Me.tpLicense.Text = "License"
        '
        'tbLicense
        '
        Me.tbLicense.BackColor = System.Drawing.Color.White
        Me.tbLicense.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbLicense.Location = New System.Drawing.Point(8, 56)
        Me.tbLicense.Multiline = True
        Me.tbLicense.Name = "tbLicense"
        Me.tbLicense.ReadOnly = True
        Me.tbLicense.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbLicense.Size = New System.Drawing.Size(300, 152)
        Me.tbLicense.TabIndex = 1
        '
        'lblLicense
        '
        Me.lblLicense.BackColor = System.Drawing.Color.Black
        Me.lblLicense.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLicense.Font = New System.Drawing.Font("Georgia", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicense.ForeColor = System.Drawing.Color.White
        Me.lblLicense.Location = New System.Drawing.Point(8, 8)
        Me.lblLicense.Name = "lblLicense"
        Me.lblLicense.Size = New System.Drawing.Size(300, 40)
        Me.lblLicense.TabIndex = 0
        Me.lblLicense.Text = "Freeware"
        Me.lblLicense.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tpCredits
        '
        Me.tpCredits.Controls.Add(Me.lblThanks)
        Me.tpCredits.Controls.Add(Me.lblHead)
        Me.tpCredits.Controls.Add(Me.gbCredits)
        Me.tpCredits.Controls.Add(Me.lblGreet)
        Me.tpCredits.Location = New System.Drawing.Point(4, 22)
        Me.tpCredits.Name = "tpCredits"
        Me.tpCredits.Size = New System.Drawing.Size(316, 214)
        Me.tpCredits.TabIndex = 2
        Me.tpCredits.Text = "Credits"
        '
        'lblThanks
        '
        Me.lblThanks.BackColor = System.Drawing.Color.White
        Me.lblThanks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblThanks.Font = New System.Drawing.Font("Arial", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThanks.Location = New System.Drawing.Point(8, 56)
        Me.lblThanks.Name = "lblThanks"
        Me.lblThanks.Size = New System.Drawing.Size(300, 16)
        Me.lblThanks.TabIndex = 2
        Me.lblThanks.Text = "Now unto God and our Father be glory for ever and ever. Amen."
        Me.lblThanks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHead
        '
        Me.lblHead.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblHead.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHead.Font = New System.Drawing.Font("Georgia", 18.25!, System.Drawing.FontStyle.Bold)
        Me.lblHead.ForeColor = System.Drawing.Color.White
        Me.lblHead.Location = New System.Drawing.Point(8, 8)
        Me.lblHead.Name = "lblHead"
        Me.lblHead.Size = New System.Drawing.Size(300, 40)
        Me.lblHead.TabIndex = 0
        Me.lblHead.Text = "The God Almighty"
        Me.lblHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbCredits
        '
        Me.gbCredits.Controls.Add(Me.pnlScroll)
        Me.gbCredits.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCredits.Location = New System.Drawing.Point(8, 72)
        Me.gbCredits.Name = "gbCredits"
        Me.gbCredits.Size = New System.Drawing.Size(300, 112)
        Me.gbCredits.TabIndex = 1
        Me.gbCredits.TabStop = False
        '
        'pnlScroll
        '
        Me.pnlScroll.BackColor = System.Drawing.SystemColors.Control
        Me.pnlScroll.Controls.Add(Me.lblCredits)
        Me.pnlScroll.Controls.Add(Me.lblVer)
        Me.pnlScroll.Controls.Add(Me.lblScroll)
        Me.pnlScroll.Location = New System.Drawing.Point(8, 16)
        Me.pnlScroll.Name = "pnlScroll"
        Me.pnlScroll.Size = New System.Drawing.Size(284, 88)
        Me.pnlScroll.TabIndex = 9
        '
        'lblCredits
        '
        Me.lblCredits.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCredits.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCredits.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCredits.ForeColor = System.Drawing.Color.White
        Me.lblCredits.Location = New System.Drawing.Point(10, 8)
        Me.lblCredits.Name = "lblCredits"
        Me.lblCredits.Size = New System.Drawing.Size(264, 28)
        Me.lblCredits.TabIndex = 8
        Me.lblCredits.Tag = "True"
        Me.lblCredits.Text = "Lampstand Ministries Staff"
        Me.lblCredits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVer
        '
        Me.lblVer.BackColor = System.Drawing.SystemColors.Control
        Me.lblVer.Enabled = False
        Me.lblVer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVer.Location = New System.Drawing.Point(16, 16)
        Me.lblVer.Name = "lblVer"
        Me.lblVer.Size = New System.Drawing.Size(256, 56)
        Me.lblVer.TabIndex = 9
        Me.lblVer.Text = "The Holy Bible - Tamil-English"
        Me.lblVer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblScroll
        '
        Me.lblScroll.BackColor = System.Drawing.SystemColors.Control
        Me.lblScroll.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScroll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblScroll.Location = New System.Drawing.Point(8, 8)
        Me.lblScroll.Name = "lblScroll"
        Me.lblScroll.Size = New System.Drawing.Size(268, 408)
        Me.lblScroll.TabIndex = 10
        Me.lblScroll.Text = "New Testament"
        Me.lblScroll.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblScroll.UseMnemonic = False
        Me.lblScroll.Visible = False
        '
        'lblGreet
        '
        Me.lblGreet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGreet.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGreet.ForeColor = System.Drawing.Color.Black
        Me.lblGreet.Location = New System.Drawing.Point(8, 190)
        Me.lblGreet.Name = "lblGreet"
        Me.lblGreet.Size = New System.Drawing.Size(300, 16)
        Me.lblGreet.TabIndex = 5
        Me.lblGreet.Text = "And You. We greet you in the name of Our LORD Jesus Christ."
        Me.lblGreet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tpWeb
        '
        Me.tpWeb.Controls.Add(Me.pnlWeb)
        Me.tpWeb.Location = New System.Drawing.Point(4, 22)
        Me.tpWeb.Name = "tpWeb"
        Me.tpWeb.Size = New System.Drawing.Size(316, 214)
        Me.tpWeb.TabIndex = 4
        Me.tpWeb.Text = "Web"
        '
        'pnlWeb
        '
        Me.pnlWeb.BackColor = System.Drawing.Color.White
        Me.pnlWeb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlWeb.Controls.Add(Me.lblDesc1)
        Me.pnlWeb.Controls.Add(Me.lblDesc2)
        Me.pnlWeb.Controls.Add(Me.lblD6)
        Me.pnlWeb.Controls.Add(Me.llTC_eSword)
        Me.pnlWeb.Controls.Add(Me.lblD5)
        Me.pnlWeb.Controls.Add(Me.llTC_JR)
        Me.pnlWeb.Controls.Add(Me.lblSep)
        Me.pnlWeb.Controls.Add(Me.lblD4)
        Me.pnlWeb.Controls.Add(Me.llTC_TamilBible)
        Me.pnlWeb.Controls.Add(Me.lblD3)
        Me.pnlWeb.Controls.Add(Me.llTC_Online)
        Me.pnlWeb.Controls.Add(Me.lblD2)
        Me.pnlWeb.Controls.Add(Me.llTC_Download)
        Me.pnlWeb.Controls.Add(Me.lblD1)
        Me.pnlWeb.Controls.Add(Me.llTC_Home)
        Me.pnlWeb.Location = New System.Drawing.Point(7, 8)
        Me.pnlWeb.Name = "pnlWeb"
        Me.pnlWeb.Size = New System.Drawing.Size(304, 200)
        Me.pnlWeb.TabIndex = 0
        '
        'lblDesc1
        '
        Me.lblDesc1.AutoSize = True
        Me.lblDesc1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDesc1.Location = New System.Drawing.Point(243, 40)
        Me.lblDesc1.Name = "lblDesc1"
        Me.lblDesc1.Size = New System.Drawing.Size(61, 13)
        Me.lblDesc1.TabIndex = 15
        Me.lblDesc1.Text = "[Download]"
        '
        'lblDesc2
        '
        Me.lblDesc2.AutoSize = True
        Me.lblDesc2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDesc2.Location = New System.Drawing.Point(159, 153)
        Me.lblDesc2.Name = "lblDesc2"
        Me.lblDesc2.Size = New System.Drawing.Size(114, 13)
        Me.lblDesc2.TabIndex = 14
        Me.lblDesc2.Text = "[Free Bible Resources]"
        '
        'lblD6
        '
        Me.lblD6.Image = CType(resources.GetObject("lblD6.Image"), System.Drawing.Image)
        Me.lblD6.Location = New System.Drawing.Point(8, 154)
        Me.lblD6.Name = "lblD6"
        Me.lblD6.Size = New System.Drawing.Size(16, 16)
        Me.lblD6.TabIndex = 13
        '
        'llTC_eSword
        '
        Me.llTC_eSword.AutoSize = True
        Me.llTC_eSword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.llTC_eSword.Location = New System.Drawing.Point(24, 153)
        Me.llTC_eSword.Name = "llTC_eSword"
        Me.llTC_eSword.Size = New System.Drawing.Size(125, 13)
        Me.llTC_eSword.TabIndex = 12
        Me.llTC_eSword.TabStop = True
        Me.llTC_eSword.Text = "http://www.e-sword.net/"
        '
        'lblD5
        '
        Me.lblD5.Image = CType(resources.GetObject("lblD5.Image"), System.Drawing.Image)
        Me.lblD5.Location = New System.Drawing.Point(8, 112)
        Me.lblD5.Name = "lblD5"
        Me.lblD5.Size = New System.Drawing.Size(16, 16)
        Me.lblD5.TabIndex = 11
        '
        'llTC_JR
        '
        Me.llTC_JR.AutoSize = True
        Me.llTC_JR.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.llTC_JR.Location = New System.Drawing.Point(24, 112)
        Me.llTC_JR.Name = "llTC_JR"
        Me.llTC_JR.Size = New System.Drawing.Size(180, 13)
        Me.llTC_JR.TabIndex = 10
        Me.llTC_JR.TabStop = True
        Me.llTC_JR.Text = "https://www.hymns.lampstand.example"
        '
        'lblSep
        '
        Me.lblSep.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSep.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSep.Location = New System.Drawing.Point(8, 140)
        Me.lblSep.Name = "lblSep"
        Me.lblSep.Size = New System.Drawing.Size(288, 4)
        Me.lblSep.TabIndex = 9
        '
        'lblD4
        '
        Me.lblD4.Image = CType(resources.GetObject("lblD4.Image"), System.Drawing.Image)
        Me.lblD4.Location = New System.Drawing.Point(8, 88)
        Me.lblD4.Name = "lblD4"
        Me.lblD4.Size = New System.Drawing.Size(16, 16)
        Me.lblD4.TabIndex = 8
        '
        'llTC_TamilBible
        '
        Me.llTC_TamilBible.AutoSize = True
        Me.llTC_TamilBible.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.llTC_TamilBible.Location = New System.Drawing.Point(24, 88)
        Me.llTC_TamilBible.Name = "llTC_TamilBible"
        Me.llTC_TamilBible.Size = New System.Drawing.Size(131, 13)
        Me.llTC_TamilBible.TabIndex = 7
        Me.llTC_TamilBible.TabStop = True
        Me.llTC_TamilBible.Text = "https://www.scripturenet.example/"
        '
        'lblD3
        '
        Me.lblD3.Image = CType(resources.GetObject("lblD3.Image"), System.Drawing.Image)
        Me.lblD3.Location = New System.Drawing.Point(8, 64)
        Me.lblD3.Name = "lblD3"
        Me.lblD3.Size = New System.Drawing.Size(16, 16)
        Me.lblD3.TabIndex = 6
        '
        'llTC_Online
        '
        Me.llTC_Online.AutoSize = True
        Me.llTC_Online.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.llTC_Online.Location = New System.Drawing.Point(24, 64)
        Me.llTC_Online.Name = "llTC_Online"
        Me.llTC_Online.Size = New System.Drawing.Size(131, 13)
        Me.llTC_Online.TabIndex = 5
        Me.llTC_Online.TabStop = True
        Me.llTC_Online.Text = "https://www.scripture.example"
        '
        'lblD2
        '
        Me.lblD2.Image = CType(resources.GetObject("lblD2.Image"), System.Drawing.Image)
        Me.lblD2.Location = New System.Drawing.Point(8, 40)
        Me.lblD2.Name = "lblD2"
        Me.lblD2.Size = New System.Drawing.Size(16, 16)
        Me.lblD2.TabIndex = 4
        '
        'llTC_Download
        '
        Me.llTC_Download.AutoSize = True
        Me.llTC_Download.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.llTC_Download.Location = New System.Drawing.Point(24, 40)
        Me.llTC_Download.Name = "llTC_Download"
        Me.llTC_Download.Size = New System.Drawing.Size(351, 13)
        Me.llTC_Download.TabIndex = 3
        Me.llTC_Download.TabStop = True
        Me.llTC_Download.Text = "https://www.lampstand.example/download-page"
        '
        'lblD1
        '
        Me.lblD1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblD1.Image = CType(resources.GetObject("lblD1.Image"), System.Drawing.Image)
        Me.lblD1.Location = New System.Drawing.Point(8, 16)
        Me.lblD1.Name = "lblD1"
        Me.lblD1.Size = New System.Drawing.Size(16, 16)
        Me.lblD1.TabIndex = 2
        '
        'llTC_Home
        '
        Me.llTC_Home.AutoSize = True
        Me.llTC_Home.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.llTC_Home.Location = New System.Drawing.Point(24, 16)
        Me.llTC_Home.Name = "llTC_Home"
        Me.llTC_Home.Size = New System.Drawing.Size(153, 13)
        Me.llTC_Home.TabIndex = 1
        Me.llTC_Home.TabStop = True
        Me.llTC_Home.Text = "https://www.lampstand.example/"
        '
        'tpBug
        '
        Me.tpBug.Controls.Add(Me.btnSend)
        Me.tpBug.Controls.Add(Me.lblLine)
        Me.tpBug.Controls.Add(Me.lblBugMail)
        Me.tpBug.Controls.Add(Me.lblBug)
        Me.tpBug.Controls.Add(Me.lblBg)
        Me.tpBug.Location = New System.Drawing.Point(4, 22)
        Me.tpBug.Name = "tpBug"
        Me.tpBug.Size = New System.Drawing.Size(316, 214)
        Me.tpBug.TabIndex = 3
        Me.tpBug.Text = "Bug Report"
        '
        'btnSend
        '
        Me.btnSend.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSend.Location = New System.Drawing.Point(110, 178)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(96, 24)
        Me.btnSend.TabIndex = 6
        Me.btnSend.Text = "Send"
        '
        'lblLine
        '
        Me.lblLine.BackColor = System.Drawing.Color.Gainsboro
        Me.lblLine.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLine.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine.ForeColor = System.Drawing.Color.Blue
        Me.lblLine.Location = New System.Drawing.Point(24, 152)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(270, 4)
        Me.lblLine.TabIndex = 5
        '
        'lblBugMail
        '
        Me.lblBugMail.BackColor = System.Drawing.Color.White
        Me.lblBugMail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblBugMail.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBugMail.ForeColor = System.Drawing.Color.Blue
        Me.lblBugMail.Location = New System.Drawing.Point(24, 96)
        Me.lblBugMail.Name = "lblBugMail"
        Me.lblBugMail.Size = New System.Drawing.Size(270, 48)
        Me.lblBugMail.TabIndex = 4
        '
        'lblBug
        '
        Me.lblBug.BackColor = System.Drawing.Color.White
        Me.lblBug.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblBug.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBug.ForeColor = System.Drawing.Color.Red
        Me.lblBug.Location = New System.Drawing.Point(24, 24)
        Me.lblBug.Name = "lblBug"
        Me.lblBug.Size = New System.Drawing.Size(270, 64)
        Me.lblBug.TabIndex = 3
        '
        'lblBg
        '
        Me.lblBg.BackColor = System.Drawing.Color.White
        Me.lblBg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBg.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblBg.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBg.ForeColor = System.Drawing.Color.Red
        Me.lblBg.Location = New System.Drawing.Point(8, 8)
        Me.lblBg.Name = "lblBg"
        Me.lblBg.Size = New System.Drawing.Size(300, 160)
        Me.lblBg.TabIndex = 2
        '
        'tpInfo
        '
        Me.tpInfo.Controls.Add(Me.pnlInfo)
        Me.tpInfo.Location = New System.Drawing.Point(4, 22)
        Me.tpInfo.Name = "tpInfo"
        Me.tpInfo.Size = New System.Drawing.Size(316, 214)
        Me.tpInfo.TabIndex = 5
        Me.tpInfo.Text = "Info"
        '
        'pnlInfo
        '
        Me.pnlInfo.AutoScroll = True
        Me.pnlInfo.BackColor = System.Drawing.Color.White
        Me.pnlInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlInfo.Controls.Add(Me.lblI_Line)
        Me.pnlInfo.Controls.Add(Me.lblI_SysTime)
        Me.pnlInfo.Controls.Add(Me.lblI_Net)
        Me.pnlInfo.Controls.Add(Me.lblI_Mem)
        Me.pnlInfo.Controls.Add(Me.lblI_AppTime)
        Me.pnlInfo.Controls.Add(Me.lblI_CurDir)
        Me.pnlInfo.Controls.Add(Me.lblI_SysDir)
        Me.pnlInfo.Controls.Add(Me.lblI_User)
        Me.pnlInfo.Controls.Add(Me.lblI_Domain)
        Me.pnlInfo.Controls.Add(Me.lblI_Machine)
        Me.pnlInfo.Controls.Add(Me.lblI_OSVersion)
        Me.pnlInfo.Controls.Add(Me.lblI_Today)
        Me.pnlInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlInfo.Location = New System.Drawing.Point(0, 0)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(316, 214)
        Me.pnlInfo.TabIndex = 1
        '
        'lblI_Line
        '
        Me.lblI_Line.BackColor = System.Drawing.Color.IndianRed
        Me.lblI_Line.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.lblI_Line.Location = New System.Drawing.Point(8, 280)
        Me.lblI_Line.Name = "lblI_Line"
        Me.lblI_Line.Size = New System.Drawing.Size(280, 4)
        Me.lblI_Line.TabIndex = 11
        '
        'lblI_SysTime
        '
        Me.lblI_SysTime.AutoSize = True
        Me.lblI_SysTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblI_SysTime.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblI_SysTime.Location = New System.Drawing.Point(10, 232)
        Me.lblI_SysTime.Name = "lblI_SysTime"
        Me.lblI_SysTime.Size = New System.Drawing.Size(89, 13)
        Me.lblI_SysTime.TabIndex = 10
        Me.lblI_SysTime.Text = "System Runtime :"
        '
        'lblI_Net
        '
        Me.lblI_Net.AutoSize = True
        Me.lblI_Net.ForeColor = System.Drawing.Color.Crimson
        Me.lblI_Net.Location = New System.Drawing.Point(10, 184)
        Me.lblI_Net.Name = "lblI_Net"
        Me.lblI_Net.Size = New System.Drawing.Size(88, 13)
        Me.lblI_Net.TabIndex = 9
        Me.lblI_Net.Text = ".Net Framework :"
        '
        'lblI_Mem
        '
        Me.lblI_Mem.AutoSize = True
        Me.lblI_Mem.ForeColor = System.Drawing.Color.PaleVioletRed
        Me.lblI_Mem.Location = New System.Drawing.Point(10, 208)
        Me.lblI_Mem.Name = "lblI_Mem"
        Me.lblI_Mem.Size = New System.Drawing.Size(150, 13)
        Me.lblI_Mem.TabIndex = 8
        Me.lblI_Mem.Text = "Memory used by this program :"
        '
        'lblI_AppTime
        '
        Me.lblI_AppTime.AutoSize = True
        Me.lblI_AppTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblI_AppTime.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.lblI_AppTime.Location = New System.Drawing.Point(10, 252)
        Me.lblI_AppTime.Name = "lblI_AppTime"
        Me.lblI_AppTime.Size = New System.Drawing.Size(107, 13)
        Me.lblI_AppTime.TabIndex = 7
        Me.lblI_AppTime.Text = "Application Runtime :"
        '
        'lblI_CurDir
        '
        Me.lblI_CurDir.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblI_CurDir.Location = New System.Drawing.Point(10, 136)
        Me.lblI_CurDir.Name = "lblI_CurDir"
        Me.lblI_CurDir.Size = New System.Drawing.Size(278, 40)
        Me.lblI_CurDir.TabIndex = 6
        Me.lblI_CurDir.Text = "Current Directory :"
        '
        'lblI_SysDir
        '
        Me.lblI_SysDir.AutoSize = True
        Me.lblI_SysDir.ForeColor = System.Drawing.Color.Red
        Me.lblI_SysDir.Location = New System.Drawing.Point(10, 120)
        Me.lblI_SysDir.Name = "lblI_SysDir"
        Me.lblI_SysDir.Size = New System.Drawing.Size(92, 13)
        Me.lblI_SysDir.TabIndex = 5
        Me.lblI_SysDir.Text = "System Directory :"
        '
        'lblI_User
        '
        Me.lblI_User.AutoSize = True
        Me.lblI_User.ForeColor = System.Drawing.Color.Teal
        Me.lblI_User.Location = New System.Drawing.Point(10, 96)
        Me.lblI_User.Name = "lblI_User"
        Me.lblI_User.Size = New System.Drawing.Size(66, 13)
        Me.lblI_User.TabIndex = 4
        Me.lblI_User.Text = "User Name :"
        '
        'lblI_Domain
        '
        Me.lblI_Domain.AutoSize = True
        Me.lblI_Domain.ForeColor = System.Drawing.Color.LightSeaGreen
        Me.lblI_Domain.Location = New System.Drawing.Point(10, 80)
        Me.lblI_Domain.Name = "lblI_Domain"
        Me.lblI_Domain.Size = New System.Drawing.Size(80, 13)
        Me.lblI_Domain.TabIndex = 3
        Me.lblI_Domain.Text = "Domain Name :"
        '
        'lblI_Machine
        '
        Me.lblI_Machine.AutoSize = True
        Me.lblI_Machine.ForeColor = System.Drawing.Color.SeaGreen
        Me.lblI_Machine.Location = New System.Drawing.Point(10, 64)
        Me.lblI_Machine.Name = "lblI_Machine"
        Me.lblI_Machine.Size = New System.Drawing.Size(85, 13)
        Me.lblI_Machine.TabIndex = 2
        Me.lblI_Machine.Text = "Machine Name :"
        '
        'lblI_OSVersion
        '
        Me.lblI_OSVersion.AutoSize = True
        Me.lblI_OSVersion.ForeColor = System.Drawing.Color.Green
        Me.lblI_OSVersion.Location = New System.Drawing.Point(10, 40)
        Me.lblI_OSVersion.Name = "lblI_OSVersion"
        Me.lblI_OSVersion.Size = New System.Drawing.Size(66, 13)
        Me.lblI_OSVersion.TabIndex = 1
        Me.lblI_OSVersion.Text = "OS Version :"
        '
        'lblI_Today
        '
        Me.lblI_Today.AutoSize = True
        Me.lblI_Today.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblI_Today.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblI_Today.Location = New System.Drawing.Point(8, 8)
        Me.lblI_Today.Name = "lblI_Today"
        Me.lblI_Today.Size = New System.Drawing.Size(53, 16)
        Me.lblI_Today.TabIndex = 0
        Me.lblI_Today.Text = "Today :"
        '
        'frmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(340, 257)
        Me.Controls.Add(Me.tabAbout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "The Holy Bible - Tamil-English 4.0.2"
        Me.tabAbout.ResumeLayout(False)
        Me.tpAbout.ResumeLayout(False)
        CType(Me.pbAbout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpLicense.ResumeLayout(False)
        Me.tpLicense.PerformLayout()
        Me.tpCredits.ResumeLayout(False)
        Me.gbCredits.ResumeLayout(False)
        Me.pnlScroll.ResumeLayout(False)
        Me.tpWeb.ResumeLayout(False)
        Me.pnlWeb.ResumeLayout(False)
        Me.pnlWeb.PerformLayout()
        Me.tpBug.ResumeLayout(False)
        Me.tpInfo.ResumeLayout(False)
        Me.pnlInfo.ResumeLayout(False)
        Me.pnlInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents llTC_JR As System.Windows.Forms.LinkLabel
    Friend WithEvents tmrAbout As System.Windows.Forms.Timer
    Friend WithEvents tabAbout As System.Windows.Forms.TabControl
    Friend WithEvents tpAbout As System.Windows.Forms.TabPage
    Friend WithEvents tpLicense As System.Windows.Forms.TabPage
    Friend WithEvents tpCredits As System.Windows.Forms.TabPage
    Friend WithEvents pbAbout As System.Windows.Forms.PictureBox
    Friend WithEvents lblLicense As System.Windows.Forms.Label
    Friend WithEvents tbLicense As System.Windows.Forms.TextBox
    Friend WithEvents lblHead As System.Windows.Forms.Label
    Friend WithEvents lblThanks As System.Windows.Forms.Label
    Friend WithEvents gbCredits As System.Windows.Forms.GroupBox
    Friend WithEvents lblGreet As System.Windows.Forms.Label
    Friend WithEvents pnlScroll As System.Windows.Forms.Panel
    Friend WithEvents lblCredits As System.Windows.Forms.Label
    Friend WithEvents lblVer As System.Windows.Forms.Label
    Friend WithEvents lblScroll As System.Windows.Forms.Label
    Friend WithEvents tpBug As System.Windows.Forms.TabPage
    Friend WithEvents lblBg As System.Windows.Forms.Label
    Friend WithEvents lblBugMail As System.Windows.Forms.Label
    Friend WithEvents lblBug As System.Windows.Forms.Label
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents tpWeb As System.Windows.Forms.TabPage
    Friend WithEvents pnlWeb As System.Windows.Forms.Panel
    Friend WithEvents lblD1 As System.Windows.Forms.Label
    Friend WithEvents llTC_Home As System.Windows.Forms.LinkLabel
    Friend WithEvents lblD2 As System.Windows.Forms.Label
    Friend WithEvents llTC_Download As System.Windows.Forms.LinkLabel
    Friend WithEvents lblD3 As System.Windows.Forms.Label
    Friend WithEvents llTC_Online As System.Windows.Forms.LinkLabel
    Friend WithEvents lblD4 As System.Windows.Forms.Label
    Friend WithEvents llTC_TamilBible As System.Windows.Forms.LinkLabel
    Friend WithEvents lblSep As System.Windows.Forms.Label
    Friend WithEvents lblD5 As System.Windows.Forms.Label
    Friend WithEvents lblD6 As System.Windows.Forms.Label
    Friend WithEvents llTC_eSword As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDesc2 As System.Windows.Forms.Label
    Friend WithEvents lblDesc1 As System.Windows.Forms.Label
    Friend WithEvents tpInfo As System.Windows.Forms.TabPage
    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents lblI_Today As System.Windows.Forms.Label
    Friend WithEvents lblI_OSVersion As System.Windows.Forms.Label
    Friend WithEvents lblI_Machine As System.Windows.Forms.Label
    Friend WithEvents lblI_Domain As System.Windows.Forms.Label
    Friend WithEvents lblI_User As System.Windows.Forms.Label
    Friend WithEvents lblI_SysDir As System.Windows.Forms.Label
    Friend WithEvents lblI_CurDir As System.Windows.Forms.Label
    Friend WithEvents lblI_AppTime As System.Windows.Forms.Label
    Friend WithEvents lblI_Mem As System.Windows.Forms.Label
    Friend WithEvents lblI_Net As System.Windows.Forms.Label
    Friend WithEvents lblI_SysTime As System.Windows.Forms.Label
    Friend WithEvents lblI_Line As System.Windows.Forms.Label

End Class
End Namespace
