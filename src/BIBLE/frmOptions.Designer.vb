Namespace Bible
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.tcOptions = New System.Windows.Forms.TabControl
        Me.tpGeneral = New System.Windows.Forms.TabPage
        Me.tcChapter = New System.Windows.Forms.TabControl
        Me.tbEnglish = New System.Windows.Forms.TabPage
        Me.gbEChapter = New System.Windows.Forms.GroupBox
        Me.lblECBackColorSample = New System.Windows.Forms.Label
        Me.btnECBackColor = New System.Windows.Forms.Button
        Me.lblECBackColor = New System.Windows.Forms.Label
        Me.lblECNumberSample = New System.Windows.Forms.Label
        Me.btnECNumberColor = New System.Windows.Forms.Button
        Me.lblECNumberColor = New System.Windows.Forms.Label
        Me.lblECForeColorSample = New System.Windows.Forms.Label
        Me.btnECForeColor = New System.Windows.Forms.Button
        Me.lblECForeColor = New System.Windows.Forms.Label
        Me.rbECUser = New System.Windows.Forms.RadioButton
        Me.rbECDefault = New System.Windows.Forms.RadioButton
        Me.tpTamil = New System.Windows.Forms.TabPage
        Me.gbTChapter = New System.Windows.Forms.GroupBox
        Me.lblTCBackColorSample = New System.Windows.Forms.Label
        Me.btnTCBackColor = New System.Windows.Forms.Button
        Me.lblTCBackColor = New System.Windows.Forms.Label
        Me.lblTCNumberSample = New System.Windows.Forms.Label
        Me.btnTCNumberColor = New System.Windows.Forms.Button
        Me.lblTCNumberColor = New System.Windows.Forms.Label
        Me.lblTCForeColorSample = New System.Windows.Forms.Label
        Me.btnTCForeColor = New System.Windows.Forms.Button
        Me.lblTCForeColor = New System.Windows.Forms.Label
        Me.rbTCUser = New System.Windows.Forms.RadioButton
        Me.rbTCDefault = New System.Windows.Forms.RadioButton
        Me.lblEye = New System.Windows.Forms.Label
        Me.imglstEye = New System.Windows.Forms.ImageList(Me.components)
        Me.gbBookName = New System.Windows.Forms.GroupBox
        Me.rbLong = New System.Windows.Forms.RadioButton
        Me.rbShort = New System.Windows.Forms.RadioButton
        Me.btnTamilFont = New System.Windows.Forms.Button
        Me.lblTamilFont = New System.Windows.Forms.Label
        Me.btnEnglishFont = New System.Windows.Forms.Button
        Me.lblEnglishFont = New System.Windows.Forms.Label
        Me.cboBible = New System.Windows.Forms.ComboBox
        Me.lblDefault = New System.Windows.Forms.Label
        Me.gbBookAndChapter = New System.Windows.Forms.GroupBox
        Me.btnBCBackColor = New System.Windows.Forms.Button
        Me.btnBCForeColor = New System.Windows.Forms.Button
        Me.lblBCBackColor = New System.Windows.Forms.Label
        Me.lblBCForeColor = New System.Windows.Forms.Label
        Me.lblBCSample = New System.Windows.Forms.Label
        Me.lblBCPreview = New System.Windows.Forms.Label
        Me.rbBCUser = New System.Windows.Forms.RadioButton
        Me.rbBCDefault = New System.Windows.Forms.RadioButton
        Me.tpChapter = New System.Windows.Forms.TabPage
        Me.rtfPreview = New System.Windows.Forms.RichTextBox
        Me.cboChapterLook = New System.Windows.Forms.ComboBox
        Me.lblChapterLook = New System.Windows.Forms.Label
        Me.tpMenu = New System.Windows.Forms.TabPage
        Me.gbMenu = New System.Windows.Forms.GroupBox
        Me.lblSelect = New System.Windows.Forms.Label
        Me.gbUser = New System.Windows.Forms.GroupBox
        Me.btnMenuFont = New System.Windows.Forms.Button
        Me.lblSample = New System.Windows.Forms.Label
        Me.chkShadow = New System.Windows.Forms.CheckBox
        Me.chkHazy = New System.Windows.Forms.CheckBox
        Me.btnSep = New System.Windows.Forms.Button
        Me.lblMenuSep = New System.Windows.Forms.Label
        Me.lblSep = New System.Windows.Forms.Label
        Me.btnSel = New System.Windows.Forms.Button
        Me.lblMenuSel = New System.Windows.Forms.Label
        Me.btnSelB = New System.Windows.Forms.Button
        Me.lblMenuSelB = New System.Windows.Forms.Label
        Me.btnSelA = New System.Windows.Forms.Button
        Me.lblMenuSelA = New System.Windows.Forms.Label
        Me.lblSel = New System.Windows.Forms.Label
        Me.btnSbB = New System.Windows.Forms.Button
        Me.lblMenuSbB = New System.Windows.Forms.Label
        Me.btnSbA = New System.Windows.Forms.Button
        Me.lblMenuSbA = New System.Windows.Forms.Label
        Me.lblSb = New System.Windows.Forms.Label
        Me.btnFg = New System.Windows.Forms.Button
        Me.lblMenuFg = New System.Windows.Forms.Label
        Me.lblFg = New System.Windows.Forms.Label
        Me.btnBg = New System.Windows.Forms.Button
        Me.lblMenuBg = New System.Windows.Forms.Label
        Me.lblBg = New System.Windows.Forms.Label
        Me.cboMenuStyle = New System.Windows.Forms.ComboBox
        Me.cdOptions = New System.Windows.Forms.ColorDialog
        Me.fdOptions = New System.Windows.Forms.FontDialog
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnDefault = New System.Windows.Forms.Button
        Me.cmSample = New System.Windows.Forms.ContextMenu
        Me.miPraise1 = New System.Windows.Forms.MenuItem
        Me.miSep0 = New System.Windows.Forms.MenuItem
        Me.miPraise2 = New System.Windows.Forms.MenuItem
        Me.miPraise3 = New System.Windows.Forms.MenuItem
        Me.miPraise4 = New System.Windows.Forms.MenuItem
        Me.miSep1 = New System.Windows.Forms.MenuItem
        Me.miPraise5 = New System.Windows.Forms.MenuItem
        Me.ilIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.tcOptions.SuspendLayout()
        Me.tpGeneral.SuspendLayout()
        Me.tcChapter.SuspendLayout()
        Me.tbEnglish.SuspendLayout()
        Me.gbEChapter.SuspendLayout()
        Me.tpTamil.SuspendLayout()
        Me.gbTChapter.SuspendLayout()
        Me.gbBookName.SuspendLayout()
        Me.gbBookAndChapter.SuspendLayout()
        Me.tpChapter.SuspendLayout()
        Me.tpMenu.SuspendLayout()
        Me.gbMenu.SuspendLayout()
        Me.gbUser.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcOptions
        '
        Me.tcOptions.Controls.Add(Me.tpGeneral)
        Me.tcOptions.Controls.Add(Me.tpChapter)
        Me.tcOptions.Controls.Add(Me.tpMenu)
        Me.tcOptions.HotTrack = True
        Me.tcOptions.Location = New System.Drawing.Point(10, 8)
        Me.tcOptions.Name = "tcOptions"
        Me.tcOptions.SelectedIndex = 0
        Me.tcOptions.ShowToolTips = True
        Me.tcOptions.Size = New System.Drawing.Size(526, 352)
        Me.tcOptions.TabIndex = 0
        '
        'tpGeneral
        '
        Me.tpGeneral.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tpGeneral.Controls.Add(Me.tcChapter)
        Me.tpGeneral.Controls.Add(Me.lblEye)
        Me.tpGeneral.Controls.Add(Me.gbBookName)
        Me.tpGeneral.Controls.Add(Me.btnTamilFont)
        Me.tpGeneral.Controls.Add(Me.lblTamilFont)
        Me.tpGeneral.Controls.Add(Me.btnEnglishFont)
        Me.tpGeneral.Controls.Add(Me.lblEnglishFont)
        Me.tpGeneral.Controls.Add(Me.cboBible)
        Me.tpGeneral.Controls.Add(Me.lblDefault)
        Me.tpGeneral.Controls.Add(Me.gbBookAndChapter)
        Me.tpGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tpGeneral.Name = "tpGeneral"
        Me.tpGeneral.Size = New System.Drawing.Size(518, 326)
        Me.tpGeneral.TabIndex = 0
        Me.tpGeneral.Text = "General"
        '
        'tcChapter
        '
        Me.tcChapter.Controls.Add(Me.tbEnglish)
        Me.tcChapter.Controls.Add(Me.tpTamil)
        Me.tcChapter.Location = New System.Drawing.Point(16, 96)
        Me.tcChapter.Name = "tcChapter"
        Me.tcChapter.SelectedIndex = 0
        Me.tcChapter.Size = New System.Drawing.Size(200, 216)
        Me.tcChapter.TabIndex = 2
        '
        'tbEnglish
        '
        Me.tbEnglish.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.tbEnglish.Controls.Add(Me.gbEChapter)
        Me.tbEnglish.Location = New System.Drawing.Point(4, 22)
        Me.tbEnglish.Name = "tbEnglish"
        Me.tbEnglish.Size = New System.Drawing.Size(192, 190)
        Me.tbEnglish.TabIndex = 0
        Me.tbEnglish.Text = "English Bible"
        '
        'gbEChapter
        '
        Me.gbEChapter.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gbEChapter.Controls.Add(Me.lblECBackColorSample)
        Me.gbEChapter.Controls.Add(Me.btnECBackColor)
        Me.gbEChapter.Controls.Add(Me.lblECBackColor)
        Me.gbEChapter.Controls.Add(Me.lblECNumberSample)
        Me.gbEChapter.Controls.Add(Me.btnECNumberColor)
        Me.gbEChapter.Controls.Add(Me.lblECNumberColor)
        Me.gbEChapter.Controls.Add(Me.lblECForeColorSample)
        Me.gbEChapter.Controls.Add(Me.btnECForeColor)
        Me.gbEChapter.Controls.Add(Me.lblECForeColor)
        Me.gbEChapter.Controls.Add(Me.rbECUser)
        Me.gbEChapter.Controls.Add(Me.rbECDefault)
        Me.gbEChapter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbEChapter.Location = New System.Drawing.Point(8, 8)
        Me.gbEChapter.Name = "gbEChapter"
        Me.gbEChapter.Size = New System.Drawing.Size(176, 173)
        Me.gbEChapter.TabIndex = 0
        Me.gbEChapter.TabStop = False
        Me.gbEChapter.Text = "[ English Chapter Color ]"
        '
        'lblECBackColorSample
        '
        Me.lblECBackColorSample.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblECBackColorSample.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblECBackColorSample.Location = New System.Drawing.Point(8, 136)
        Me.lblECBackColorSample.Name = "lblECBackColorSample"
        Me.lblECBackColorSample.Size = New System.Drawing.Size(24, 24)
        Me.lblECBackColorSample.TabIndex = 9
        '
        'btnECBackColor
        '
        Me.btnECBackColor.Enabled = False
        Me.btnECBackColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnECBackColor.Location = New System.Drawing.Point(136, 136)
        Me.btnECBackColor.Name = "btnECBackColor"
        Me.btnECBackColor.Size = New System.Drawing.Size(24, 24)
        Me.btnECBackColor.TabIndex = 0
        Me.btnECBackColor.Text = "..."
        '
        'lblECBackColor
        '
        Me.lblECBackColor.Enabled = False
        Me.lblECBackColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblECBackColor.Location = New System.Drawing.Point(40, 144)
        Me.lblECBackColor.Name = "lblECBackColor"
        Me.lblECBackColor.Size = New System.Drawing.Size(88, 13)
        Me.lblECBackColor.TabIndex = 10
        Me.lblECBackColor.Text = "Background Color:"
        Me.lblECBackColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblECNumberSample
        '
        Me.lblECNumberSample.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblECNumberSample.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblECNumberSample.Location = New System.Drawing.Point(8, 70)
        Me.lblECNumberSample.Name = "lblECNumberSample"
        Me.lblECNumberSample.Size = New System.Drawing.Size(24, 24)
        Me.lblECNumberSample.TabIndex = 3
        '
        'btnECNumberColor
        '
        Me.btnECNumberColor.Enabled = False
        Me.btnECNumberColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnECNumberColor.Location = New System.Drawing.Point(136, 70)
        Me.btnECNumberColor.Name = "btnECNumberColor"
        Me.btnECNumberColor.Size = New System.Drawing.Size(24, 24)
        Me.btnECNumberColor.TabIndex = 5
        Me.btnECNumberColor.Text = "..."
        '
        'lblECNumberColor
        '
        Me.lblECNumberColor.Enabled = False
        Me.lblECNumberColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblECNumberColor.Location = New System.Drawing.Point(40, 78)
        Me.lblECNumberColor.Name = "lblECNumberColor"
        Me.lblECNumberColor.Size = New System.Drawing.Size(72, 13)
        Me.lblECNumberColor.TabIndex = 4
        Me.lblECNumberColor.Text = "Number Color:"
        Me.lblECNumberColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblECForeColorSample
        '
        Me.lblECForeColorSample.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblECForeColorSample.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblECForeColorSample.Location = New System.Drawing.Point(8, 104)
        Me.lblECForeColorSample.Name = "lblECForeColorSample"
        Me.lblECForeColorSample.Size = New System.Drawing.Size(24, 24)
        Me.lblECForeColorSample.TabIndex = 6
        '
        'btnECForeColor
        '
        Me.btnECForeColor.Enabled = False
        Me.btnECForeColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnECForeColor.Location = New System.Drawing.Point(136, 104)
        Me.btnECForeColor.Name = "btnECForeColor"
        Me.btnECForeColor.Size = New System.Drawing.Size(24, 24)
        Me.btnECForeColor.TabIndex = 8
        Me.btnECForeColor.Text = "..."
        '
        'lblECForeColor
        '
        Me.lblECForeColor.Enabled = False
        Me.lblECForeColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblECForeColor.Location = New System.Drawing.Point(40, 112)
        Me.lblECForeColor.Name = "lblECForeColor"
        Me.lblECForeColor.Size = New System.Drawing.Size(88, 13)
        Me.lblECForeColor.TabIndex = 7
        Me.lblECForeColor.Text = "Foreground Color:"
        Me.lblECForeColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbECUser
        '
        Me.rbECUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbECUser.Location = New System.Drawing.Point(16, 48)
        Me.rbECUser.Name = "rbECUser"
        Me.rbECUser.Size = New System.Drawing.Size(96, 16)
        Me.rbECUser.TabIndex = 2
        Me.rbECUser.Text = "User Defined"
        '
        'rbECDefault
        '
        Me.rbECDefault.Checked = True
        Me.rbECDefault.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbECDefault.Location = New System.Drawing.Point(16, 24)
        Me.rbECDefault.Name = "rbECDefault"
        Me.rbECDefault.Size = New System.Drawing.Size(64, 16)
        Me.rbECDefault.TabIndex = 1
        Me.rbECDefault.TabStop = True
        Me.rbECDefault.Text = "Default"
        '
        'tpTamil
        '
        Me.tpTamil.Controls.Add(Me.gbTChapter)
        Me.tpTamil.Location = New System.Drawing.Point(4, 22)
        Me.tpTamil.Name = "tpTamil"
        Me.tpTamil.Size = New System.Drawing.Size(192, 190)
        Me.tpTamil.TabIndex = 1
        Me.tpTamil.Text = "Tamil Bible"
        '
        'gbTChapter
        '
        Me.gbTChapter.Controls.Add(Me.lblTCBackColorSample)
        Me.gbTChapter.Controls.Add(Me.btnTCBackColor)
        Me.gbTChapter.Controls.Add(Me.lblTCBackColor)
        Me.gbTChapter.Controls.Add(Me.lblTCNumberSample)
        Me.gbTChapter.Controls.Add(Me.btnTCNumberColor)
        Me.gbTChapter.Controls.Add(Me.lblTCNumberColor)
        Me.gbTChapter.Controls.Add(Me.lblTCForeColorSample)
        Me.gbTChapter.Controls.Add(Me.btnTCForeColor)
        Me.gbTChapter.Controls.Add(Me.lblTCForeColor)
        Me.gbTChapter.Controls.Add(Me.rbTCUser)
        Me.gbTChapter.Controls.Add(Me.rbTCDefault)
        Me.gbTChapter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbTChapter.Location = New System.Drawing.Point(8, 8)
        Me.gbTChapter.Name = "gbTChapter"
        Me.gbTChapter.Size = New System.Drawing.Size(176, 173)
        Me.gbTChapter.TabIndex = 0
        Me.gbTChapter.TabStop = False
        Me.gbTChapter.Text = "[ Tamil Chapter Color ]"
        '
        'lblTCBackColorSample
        '
        Me.lblTCBackColorSample.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTCBackColorSample.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTCBackColorSample.Location = New System.Drawing.Point(8, 136)
        Me.lblTCBackColorSample.Name = "lblTCBackColorSample"
        Me.lblTCBackColorSample.Size = New System.Drawing.Size(24, 24)
        Me.lblTCBackColorSample.TabIndex = 8
        '
        'btnTCBackColor
        '
        Me.btnTCBackColor.Enabled = False
        Me.btnTCBackColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTCBackColor.Location = New System.Drawing.Point(136, 136)
        Me.btnTCBackColor.Name = "btnTCBackColor"
        Me.btnTCBackColor.Size = New System.Drawing.Size(24, 24)
        Me.btnTCBackColor.TabIndex = 10
        Me.btnTCBackColor.Text = "..."
        '
        'lblTCBackColor
        '
        Me.lblTCBackColor.Enabled = False
        Me.lblTCBackColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTCBackColor.Location = New System.Drawing.Point(40, 144)
        Me.lblTCBackColor.Name = "lblTCBackColor"
        Me.lblTCBackColor.Size = New System.Drawing.Size(88, 13)
        Me.lblTCBackColor.TabIndex = 9
        Me.lblTCBackColor.Text = "Background Color:"
        Me.lblTCBackColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCNumberSample
        '
        Me.lblTCNumberSample.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTCNumberSample.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTCNumberSample.Location = New System.Drawing.Point(8, 70)
        Me.lblTCNumberSample.Name = "lblTCNumberSample"
        Me.lblTCNumberSample.Size = New System.Drawing.Size(24, 24)
        Me.lblTCNumberSample.TabIndex = 2
        '
        'btnTCNumberColor
        '
        Me.btnTCNumberColor.Enabled = False
        Me.btnTCNumberColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTCNumberColor.Location = New System.Drawing.Point(136, 70)
        Me.btnTCNumberColor.Name = "btnTCNumberColor"
        Me.btnTCNumberColor.Size = New System.Drawing.Size(24, 24)
        Me.btnTCNumberColor.TabIndex = 4
        Me.btnTCNumberColor.Text = "..."
        '
        'lblTCNumberColor
        '
        Me.lblTCNumberColor.Enabled = False
        Me.lblTCNumberColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTCNumberColor.Location = New System.Drawing.Point(40, 78)
        Me.lblTCNumberColor.Name = "lblTCNumberColor"
        Me.lblTCNumberColor.Size = New System.Drawing.Size(72, 13)
        Me.lblTCNumberColor.TabIndex = 3
        Me.lblTCNumberColor.Text = "Number Color:"
        Me.lblTCNumberColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCForeColorSample
        '
        Me.lblTCForeColorSample.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTCForeColorSample.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTCForeColorSample.Location = New System.Drawing.Point(8, 104)
        Me.lblTCForeColorSample.Name = "lblTCForeColorSample"
        Me.lblTCForeColorSample.Size = New System.Drawing.Size(24, 24)
        Me.lblTCForeColorSample.TabIndex = 5
        '
        'btnTCForeColor
        '
        Me.btnTCForeColor.Enabled = False
        Me.btnTCForeColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTCForeColor.Location = New System.Drawing.Point(136, 104)
        Me.btnTCForeColor.Name = "btnTCForeColor"
        Me.btnTCForeColor.Size = New System.Drawing.Size(24, 24)
        Me.btnTCForeColor.TabIndex = 7
        Me.btnTCForeColor.Text = "..."
        '
        'lblTCForeColor
        '
        Me.lblTCForeColor.Enabled = False
        Me.lblTCForeColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTCForeColor.Location = New System.Drawing.Point(40, 112)
        Me.lblTCForeColor.Name = "lblTCForeColor"
        Me.lblTCForeColor.Size = New System.Drawing.Size(88, 13)
        Me.lblTCForeColor.TabIndex = 6
        Me.lblTCForeColor.Text = "Foreground Color:"
        Me.lblTCForeColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbTCUser
        '
        Me.rbTCUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbTCUser.Location = New System.Drawing.Point(16, 48)
        Me.rbTCUser.Name = "rbTCUser"
        Me.rbTCUser.Size = New System.Drawing.Size(96, 16)
        Me.rbTCUser.TabIndex = 1
        Me.rbTCUser.Text = "User Defined"
        '
        'rbTCDefault
        '
        Me.rbTCDefault.Checked = True
        Me.rbTCDefault.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbTCDefault.Location = New System.Drawing.Point(16, 24)
        Me.rbTCDefault.Name = "rbTCDefault"
        Me.rbTCDefault.Size = New System.Drawing.Size(64, 16)
        Me.rbTCDefault.TabIndex = 0
        Me.rbTCDefault.TabStop = True
        Me.rbTCDefault.Text = "Default"
        '
        'lblEye
        '
        Me.lblEye.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEye.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblEye.ImageIndex = 0
        Me.lblEye.ImageList = Me.imglstEye
        Me.lblEye.Location = New System.Drawing.Point(432, 256)
        Me.lblEye.Name = "lblEye"
        Me.lblEye.Size = New System.Drawing.Size(62, 41)
        Me.lblEye.TabIndex = 0
        '
        'imglstEye
        '
        Me.imglstEye.ImageStream = CType(resources.GetObject("imglstEye.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstEye.TransparentColor = System.Drawing.Color.Transparent
        Me.imglstEye.Images.SetKeyName(0, "")
        Me.imglstEye.Images.SetKeyName(1, "")
        Me.imglstEye.Images.SetKeyName(2, "")
        Me.imglstEye.Images.SetKeyName(3, "")
        Me.imglstEye.Images.SetKeyName(4, "")
        Me.imglstEye.Images.SetKeyName(5, "")
        Me.imglstEye.Images.SetKeyName(6, "")
        Me.imglstEye.Images.SetKeyName(7, "")
        Me.imglstEye.Images.SetKeyName(8, "")
        Me.imglstEye.Images.SetKeyName(9, "")
        Me.imglstEye.Images.SetKeyName(10, "")
        '
        'gbBookName
        '
        Me.gbBookName.Controls.Add(Me.rbLong)
        Me.gbBookName.Controls.Add(Me.rbShort)
        Me.gbBookName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbBookName.Location = New System.Drawing.Point(232, 232)
        Me.gbBookName.Name = "gbBookName"
        Me.gbBookName.Size = New System.Drawing.Size(176, 80)
        Me.gbBookName.TabIndex = 9
        Me.gbBookName.TabStop = False
        Me.gbBookName.Text = "[ Book Name in Chapter ]"
        '
        'rbLong
        '
        Me.rbLong.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbLong.Location = New System.Drawing.Point(16, 48)
        Me.rbLong.Name = "rbLong"
        Me.rbLong.Size = New System.Drawing.Size(80, 16)
        Me.rbLong.TabIndex = 1
        Me.rbLong.Text = "Long Name"
        '
        'rbShort
        '
        Me.rbShort.Checked = True
        Me.rbShort.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbShort.Location = New System.Drawing.Point(16, 24)
        Me.rbShort.Name = "rbShort"
        Me.rbShort.Size = New System.Drawing.Size(80, 16)
        Me.rbShort.TabIndex = 0
        Me.rbShort.TabStop = True
        Me.rbShort.Text = "Short Name"
        '
        'btnTamilFont
        '
        Me.btnTamilFont.Enabled = False
        Me.btnTamilFont.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTamilFont.Location = New System.Drawing.Point(416, 184)
        Me.btnTamilFont.Name = "btnTamilFont"
        Me.btnTamilFont.Size = New System.Drawing.Size(88, 40)
        Me.btnTamilFont.TabIndex = 8
        Me.btnTamilFont.Text = "Choose Tamil Font ..."
        '
        'lblTamilFont
        '
        Me.lblTamilFont.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTamilFont.Font = New System.Drawing.Font("Tamil Bible", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTamilFont.Location = New System.Drawing.Point(232, 184)
        Me.lblTamilFont.Name = "lblTamilFont"
        Me.lblTamilFont.Size = New System.Drawing.Size(176, 40)
        Me.lblTamilFont.TabIndex = 7
        Me.lblTamilFont.Text = "NjtDf;Nf kfpik"
        Me.lblTamilFont.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEnglishFont
        '
        Me.btnEnglishFont.Enabled = False
        Me.btnEnglishFont.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEnglishFont.Location = New System.Drawing.Point(416, 136)
        Me.btnEnglishFont.Name = "btnEnglishFont"
        Me.btnEnglishFont.Size = New System.Drawing.Size(88, 40)
        Me.btnEnglishFont.TabIndex = 6
        Me.btnEnglishFont.Text = "Choose English Font ..."
        '
        'lblEnglishFont
        '
        Me.lblEnglishFont.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEnglishFont.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnglishFont.Location = New System.Drawing.Point(232, 136)
        Me.lblEnglishFont.Name = "lblEnglishFont"
        Me.lblEnglishFont.Size = New System.Drawing.Size(176, 40)
        Me.lblEnglishFont.TabIndex = 5
        Me.lblEnglishFont.Text = "Praise the LORD"
        Me.lblEnglishFont.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboBible
        '
        Me.cboBible.BackColor = System.Drawing.Color.Snow
        Me.cboBible.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBible.Location = New System.Drawing.Point(296, 104)
        Me.cboBible.Name = "cboBible"
        Me.cboBible.Size = New System.Drawing.Size(208, 21)
        Me.cboBible.TabIndex = 4
        '
        'lblDefault
        '
        Me.lblDefault.AutoSize = True
        Me.lblDefault.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDefault.Location = New System.Drawing.Point(232, 108)
        Me.lblDefault.Name = "lblDefault"
        Me.lblDefault.Size = New System.Drawing.Size(70, 13)
        Me.lblDefault.TabIndex = 3
        Me.lblDefault.Text = "Default Bible:"
        '
        'gbBookAndChapter
        '
        Me.gbBookAndChapter.Controls.Add(Me.btnBCBackColor)
        Me.gbBookAndChapter.Controls.Add(Me.btnBCForeColor)
        Me.gbBookAndChapter.Controls.Add(Me.lblBCBackColor)
        Me.gbBookAndChapter.Controls.Add(Me.lblBCForeColor)
        Me.gbBookAndChapter.Controls.Add(Me.lblBCSample)
        Me.gbBookAndChapter.Controls.Add(Me.lblBCPreview)
        Me.gbBookAndChapter.Controls.Add(Me.rbBCUser)
        Me.gbBookAndChapter.Controls.Add(Me.rbBCDefault)
        Me.gbBookAndChapter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbBookAndChapter.Location = New System.Drawing.Point(16, 8)
        Me.gbBookAndChapter.Name = "gbBookAndChapter"
        Me.gbBookAndChapter.Size = New System.Drawing.Size(488, 80)
        Me.gbBookAndChapter.TabIndex = 0
        Me.gbBookAndChapter.TabStop = False
        Me.gbBookAndChapter.Text = "[ Book and Chapter Color ]"
        '
        'btnBCBackColor
        '
        Me.btnBCBackColor.Enabled = False
        Me.btnBCBackColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBCBackColor.Location = New System.Drawing.Point(392, 48)
        Me.btnBCBackColor.Name = "btnBCBackColor"
        Me.btnBCBackColor.Size = New System.Drawing.Size(80, 24)
        Me.btnBCBackColor.TabIndex = 7
        Me.btnBCBackColor.Text = "Choose ..."
        '
        'btnBCForeColor
        '
        Me.btnBCForeColor.Enabled = False
        Me.btnBCForeColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBCForeColor.Location = New System.Drawing.Point(392, 16)
        Me.btnBCForeColor.Name = "btnBCForeColor"
        Me.btnBCForeColor.Size = New System.Drawing.Size(80, 24)
        Me.btnBCForeColor.TabIndex = 6
        Me.btnBCForeColor.Text = "Choose ..."
        '
        'lblBCBackColor
        '
        Me.lblBCBackColor.AutoSize = True
        Me.lblBCBackColor.Enabled = False
        Me.lblBCBackColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblBCBackColor.Location = New System.Drawing.Point(288, 54)
        Me.lblBCBackColor.Name = "lblBCBackColor"
        Me.lblBCBackColor.Size = New System.Drawing.Size(95, 13)
        Me.lblBCBackColor.TabIndex = 5
        Me.lblBCBackColor.Text = "Background Color:"
        Me.lblBCBackColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBCForeColor
        '
        Me.lblBCForeColor.AutoSize = True
        Me.lblBCForeColor.Enabled = False
        Me.lblBCForeColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblBCForeColor.Location = New System.Drawing.Point(288, 22)
        Me.lblBCForeColor.Name = "lblBCForeColor"
        Me.lblBCForeColor.Size = New System.Drawing.Size(91, 13)
        Me.lblBCForeColor.TabIndex = 4
        Me.lblBCForeColor.Text = "Foreground Color:"
        Me.lblBCForeColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBCSample
        '
        Me.lblBCSample.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBCSample.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBCSample.Location = New System.Drawing.Point(128, 32)
        Me.lblBCSample.Name = "lblBCSample"
        Me.lblBCSample.Size = New System.Drawing.Size(144, 40)
        Me.lblBCSample.TabIndex = 3
        Me.lblBCSample.Text = "Jesus Loves You"
        Me.lblBCSample.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBCPreview
        '
        Me.lblBCPreview.AutoSize = True
        Me.lblBCPreview.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblBCPreview.Location = New System.Drawing.Point(128, 16)
        Me.lblBCPreview.Name = "lblBCPreview"
        Me.lblBCPreview.Size = New System.Drawing.Size(48, 13)
        Me.lblBCPreview.TabIndex = 2
        Me.lblBCPreview.Text = "Preview:"
        '
        'rbBCUser
        '
        Me.rbBCUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbBCUser.Location = New System.Drawing.Point(16, 48)
        Me.rbBCUser.Name = "rbBCUser"
        Me.rbBCUser.Size = New System.Drawing.Size(96, 16)
        Me.rbBCUser.TabIndex = 1
        Me.rbBCUser.Text = "User Defined"
        '
        'rbBCDefault
        '
        Me.rbBCDefault.Checked = True
        Me.rbBCDefault.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbBCDefault.Location = New System.Drawing.Point(16, 24)
        Me.rbBCDefault.Name = "rbBCDefault"
        Me.rbBCDefault.Size = New System.Drawing.Size(64, 16)
        Me.rbBCDefault.TabIndex = 0
        Me.rbBCDefault.TabStop = True
        Me.rbBCDefault.Text = "Default"
        '
        'tpChapter
        '
        Me.tpChapter.BackColor = System.Drawing.SystemColors.Control
        Me.tpChapter.Controls.Add(Me.rtfPreview)
        Me.tpChapter.Controls.Add(Me.cboChapterLook)
        Me.tpChapter.Controls.Add(Me.lblChapterLook)
        Me.tpChapter.Location = New System.Drawing.Point(4, 22)
        Me.tpChapter.Name = "tpChapter"
        Me.tpChapter.Size = New System.Drawing.Size(518, 326)
        Me.tpChapter.TabIndex = 1
        Me.tpChapter.Text = "Chapter"
        '
        'rtfPreview
        '
        Me.rtfPreview.BackColor = System.Drawing.Color.WhiteSmoke
        Me.rtfPreview.Location = New System.Drawing.Point(16, 40)
        Me.rtfPreview.Name = "rtfPreview"
        Me.rtfPreview.ReadOnly = True
        Me.rtfPreview.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtfPreview.Size = New System.Drawing.Size(488, 272)
        Me.rtfPreview.TabIndex = 2
        Me.rtfPreview.Text = ""
        '
        'cboChapterLook
        '
        Me.cboChapterLook.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChapterLook.Location = New System.Drawing.Point(120, 8)
        Me.cboChapterLook.Name = "cboChapterLook"
        Me.cboChapterLook.Size = New System.Drawing.Size(208, 21)
        Me.cboChapterLook.TabIndex = 1
        '
        'lblChapterLook
        '
        Me.lblChapterLook.AutoSize = True
        Me.lblChapterLook.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblChapterLook.Location = New System.Drawing.Point(16, 12)
        Me.lblChapterLook.Name = "lblChapterLook"
        Me.lblChapterLook.Size = New System.Drawing.Size(107, 13)
        Me.lblChapterLook.TabIndex = 0
        Me.lblChapterLook.Text = "Select Chapter Look:"
        '
        'tpMenu
        '
        Me.tpMenu.BackColor = System.Drawing.SystemColors.Control
        Me.tpMenu.Controls.Add(Me.gbMenu)
        Me.tpMenu.Location = New System.Drawing.Point(4, 22)
        Me.tpMenu.Name = "tpMenu"
        Me.tpMenu.Size = New System.Drawing.Size(518, 326)
        Me.tpMenu.TabIndex = 2
        Me.tpMenu.Text = "Menu"
        '
        'gbMenu
        '
        Me.gbMenu.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gbMenu.Controls.Add(Me.lblSelect)
        Me.gbMenu.Controls.Add(Me.gbUser)
        Me.gbMenu.Controls.Add(Me.cboMenuStyle)
        Me.gbMenu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbMenu.Location = New System.Drawing.Point(16, 8)
        Me.gbMenu.Name = "gbMenu"
        Me.gbMenu.Size = New System.Drawing.Size(488, 304)
        Me.gbMenu.TabIndex = 0
        Me.gbMenu.TabStop = False
        Me.gbMenu.Text = "[ Menu Style ]"
        '
        'lblSelect
        '
        Me.lblSelect.AutoSize = True
        Me.lblSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSelect.Location = New System.Drawing.Point(16, 28)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(96, 13)
        Me.lblSelect.TabIndex = 1
        Me.lblSelect.Text = "Select Menu Style:"
        '
        'gbUser
        '
        Me.gbUser.Controls.Add(Me.btnMenuFont)
        Me.gbUser.Controls.Add(Me.lblSample)
        Me.gbUser.Controls.Add(Me.chkShadow)
        Me.gbUser.Controls.Add(Me.chkHazy)
        Me.gbUser.Controls.Add(Me.btnSep)
        Me.gbUser.Controls.Add(Me.lblMenuSep)
        Me.gbUser.Controls.Add(Me.lblSep)
        Me.gbUser.Controls.Add(Me.btnSel)
        Me.gbUser.Controls.Add(Me.lblMenuSel)
        Me.gbUser.Controls.Add(Me.btnSelB)
        Me.gbUser.Controls.Add(Me.lblMenuSelB)
        Me.gbUser.Controls.Add(Me.btnSelA)
        Me.gbUser.Controls.Add(Me.lblMenuSelA)
        Me.gbUser.Controls.Add(Me.lblSel)
        Me.gbUser.Controls.Add(Me.btnSbB)
        Me.gbUser.Controls.Add(Me.lblMenuSbB)
        Me.gbUser.Controls.Add(Me.btnSbA)
        Me.gbUser.Controls.Add(Me.lblMenuSbA)
        Me.gbUser.Controls.Add(Me.lblSb)
        Me.gbUser.Controls.Add(Me.btnFg)
        Me.gbUser.Controls.Add(Me.lblMenuFg)
        Me.gbUser.Controls.Add(Me.lblFg)
        Me.gbUser.Controls.Add(Me.btnBg)
        Me.gbUser.Controls.Add(Me.lblMenuBg)
        Me.gbUser.Controls.Add(Me.lblBg)
        Me.gbUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbUser.Location = New System.Drawing.Point(16, 112)
        Me.gbUser.Name = "gbUser"
        Me.gbUser.Size = New System.Drawing.Size(456, 176)
        Me.gbUser.TabIndex = 0
        Me.gbUser.TabStop = False
        Me.gbUser.Text = "[ Custom Menu Scheme ]"
        '
        'btnMenuFont
        '
        Me.btnMenuFont.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnMenuFont.Location = New System.Drawing.Point(280, 136)
        Me.btnMenuFont.Name = "btnMenuFont"
        Me.btnMenuFont.Size = New System.Drawing.Size(160, 24)
        Me.btnMenuFont.TabIndex = 24
        Me.btnMenuFont.Text = "Menu Font ..."
        '
        'lblSample
        '
        Me.lblSample.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSample.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSample.Location = New System.Drawing.Point(280, 88)
        Me.lblSample.Name = "lblSample"
        Me.lblSample.Size = New System.Drawing.Size(160, 40)
        Me.lblSample.TabIndex = 23
        Me.lblSample.Text = "Right Click here to view the menu."
        Me.lblSample.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkShadow
        '
        Me.chkShadow.Checked = True
        Me.chkShadow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShadow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShadow.Location = New System.Drawing.Point(280, 56)
        Me.chkShadow.Name = "chkShadow"
        Me.chkShadow.Size = New System.Drawing.Size(120, 24)
        Me.chkShadow.TabIndex = 22
        Me.chkShadow.Text = "Draw Icon Shadow"
        '
        'chkHazy
        '
        Me.chkHazy.Checked = True
        Me.chkHazy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHazy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkHazy.Location = New System.Drawing.Point(280, 24)
        Me.chkHazy.Name = "chkHazy"
        Me.chkHazy.Size = New System.Drawing.Size(120, 24)
        Me.chkHazy.TabIndex = 21
        Me.chkHazy.Text = "Draw Hazy Icons"
        '
        'btnSep
        '
        Me.btnSep.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSep.Location = New System.Drawing.Point(224, 40)
        Me.btnSep.Name = "btnSep"
        Me.btnSep.Size = New System.Drawing.Size(24, 24)
        Me.btnSep.TabIndex = 20
        Me.btnSep.Text = "..."
        '
        'lblMenuSep
        '
        Me.lblMenuSep.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblMenuSep.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMenuSep.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMenuSep.Location = New System.Drawing.Point(192, 40)
        Me.lblMenuSep.Name = "lblMenuSep"
        Me.lblMenuSep.Size = New System.Drawing.Size(24, 24)
        Me.lblMenuSep.TabIndex = 19
        '
        'lblSep
        '
        Me.lblSep.AutoSize = True
        Me.lblSep.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSep.Location = New System.Drawing.Point(192, 24)
        Me.lblSep.Name = "lblSep"
        Me.lblSep.Size = New System.Drawing.Size(53, 13)
        Me.lblSep.TabIndex = 18
        Me.lblSep.Text = "Separator"
        '
        'btnSel
        '
        Me.btnSel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSel.Location = New System.Drawing.Point(200, 104)
        Me.btnSel.Name = "btnSel"
        Me.btnSel.Size = New System.Drawing.Size(24, 56)
        Me.btnSel.TabIndex = 17
        Me.btnSel.Text = "..."
        '
        'lblMenuSel
        '
        Me.lblMenuSel.BackColor = System.Drawing.SystemColors.Highlight
        Me.lblMenuSel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMenuSel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMenuSel.Location = New System.Drawing.Point(168, 104)
        Me.lblMenuSel.Name = "lblMenuSel"
        Me.lblMenuSel.Size = New System.Drawing.Size(24, 56)
        Me.lblMenuSel.TabIndex = 16
        '
        'btnSelB
        '
        Me.btnSelB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelB.Location = New System.Drawing.Point(136, 136)
        Me.btnSelB.Name = "btnSelB"
        Me.btnSelB.Size = New System.Drawing.Size(24, 24)
        Me.btnSelB.TabIndex = 15
        Me.btnSelB.Text = "..."
        '
        'lblMenuSelB
        '
        Me.lblMenuSelB.BackColor = System.Drawing.SystemColors.Info
        Me.lblMenuSelB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMenuSelB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMenuSelB.Location = New System.Drawing.Point(104, 136)
        Me.lblMenuSelB.Name = "lblMenuSelB"
        Me.lblMenuSelB.Size = New System.Drawing.Size(24, 24)
        Me.lblMenuSelB.TabIndex = 14
        '
        'btnSelA
        '
        Me.btnSelA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelA.Location = New System.Drawing.Point(136, 104)
        Me.btnSelA.Name = "btnSelA"
        Me.btnSelA.Size = New System.Drawing.Size(24, 24)
        Me.btnSelA.TabIndex = 13
        Me.btnSelA.Text = "..."
        '
        'lblMenuSelA
        '
        Me.lblMenuSelA.BackColor = System.Drawing.SystemColors.Window
        Me.lblMenuSelA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMenuSelA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMenuSelA.Location = New System.Drawing.Point(104, 104)
        Me.lblMenuSelA.Name = "lblMenuSelA"
        Me.lblMenuSelA.Size = New System.Drawing.Size(24, 24)
        Me.lblMenuSelA.TabIndex = 12
        '
        'lblSel
        '
        Me.lblSel.AutoSize = True
        Me.lblSel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSel.Location = New System.Drawing.Point(104, 88)
        Me.lblSel.Name = "lblSel"
        Me.lblSel.Size = New System.Drawing.Size(51, 13)
        Me.lblSel.TabIndex = 11
        Me.lblSel.Text = "Selection"
        '
        'btnSbB
        '
        Me.btnSbB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSbB.Location = New System.Drawing.Point(48, 136)
        Me.btnSbB.Name = "btnSbB"
        Me.btnSbB.Size = New System.Drawing.Size(24, 24)
        Me.btnSbB.TabIndex = 10
        Me.btnSbB.Text = "..."
        '
        'lblMenuSbB
        '
        Me.lblMenuSbB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMenuSbB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMenuSbB.Location = New System.Drawing.Point(16, 136)
        Me.lblMenuSbB.Name = "lblMenuSbB"
        Me.lblMenuSbB.Size = New System.Drawing.Size(24, 24)
        Me.lblMenuSbB.TabIndex = 9
        '
        'btnSbA
        '
        Me.btnSbA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSbA.Location = New System.Drawing.Point(48, 104)
        Me.btnSbA.Name = "btnSbA"
        Me.btnSbA.Size = New System.Drawing.Size(24, 24)
        Me.btnSbA.TabIndex = 8
        Me.btnSbA.Text = "..."
        '
        'lblMenuSbA
        '
        Me.lblMenuSbA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMenuSbA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMenuSbA.Location = New System.Drawing.Point(16, 104)
        Me.lblMenuSbA.Name = "lblMenuSbA"
        Me.lblMenuSbA.Size = New System.Drawing.Size(24, 24)
        Me.lblMenuSbA.TabIndex = 7
        '
        'lblSb
        '
        Me.lblSb.AutoSize = True
        Me.lblSb.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSb.Location = New System.Drawing.Point(16, 88)
        Me.lblSb.Name = "lblSb"
        Me.lblSb.Size = New System.Drawing.Size(43, 13)
        Me.lblSb.TabIndex = 6
        Me.lblSb.Text = "Sidebar"
        '
        'btnFg
        '
        Me.btnFg.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFg.Location = New System.Drawing.Point(136, 40)
        Me.btnFg.Name = "btnFg"
        Me.btnFg.Size = New System.Drawing.Size(24, 24)
        Me.btnFg.TabIndex = 5
        Me.btnFg.Text = "..."
        '
        'lblMenuFg
        '
        Me.lblMenuFg.BackColor = System.Drawing.SystemColors.ControlText
        Me.lblMenuFg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMenuFg.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMenuFg.Location = New System.Drawing.Point(104, 40)
        Me.lblMenuFg.Name = "lblMenuFg"
        Me.lblMenuFg.Size = New System.Drawing.Size(24, 24)
        Me.lblMenuFg.TabIndex = 4
        '
        'lblFg
        '
        Me.lblFg.AutoSize = True
        Me.lblFg.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFg.Location = New System.Drawing.Point(104, 24)
        Me.lblFg.Name = "lblFg"
        Me.lblFg.Size = New System.Drawing.Size(61, 13)
        Me.lblFg.TabIndex = 3
        Me.lblFg.Text = "Foreground"
        '
        'btnBg
        '
        Me.btnBg.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBg.Location = New System.Drawing.Point(48, 40)
        Me.btnBg.Name = "btnBg"
        Me.btnBg.Size = New System.Drawing.Size(24, 24)
        Me.btnBg.TabIndex = 2
        Me.btnBg.Text = "..."
        '
        'lblMenuBg
        '
        Me.lblMenuBg.BackColor = System.Drawing.Color.White
        Me.lblMenuBg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMenuBg.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMenuBg.Location = New System.Drawing.Point(16, 40)
        Me.lblMenuBg.Name = "lblMenuBg"
        Me.lblMenuBg.Size = New System.Drawing.Size(24, 24)
        Me.lblMenuBg.TabIndex = 1
        '
        'lblBg
        '
        Me.lblBg.AutoSize = True
        Me.lblBg.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblBg.Location = New System.Drawing.Point(16, 24)
        Me.lblBg.Name = "lblBg"
        Me.lblBg.Size = New System.Drawing.Size(65, 13)
        Me.lblBg.TabIndex = 0
        Me.lblBg.Text = "Background"
        '
        'cboMenuStyle
        '
        Me.cboMenuStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMenuStyle.Location = New System.Drawing.Point(120, 24)
        Me.cboMenuStyle.Name = "cboMenuStyle"
        Me.cboMenuStyle.Size = New System.Drawing.Size(208, 21)
        Me.cboMenuStyle.TabIndex = 2
        '
        'cdOptions
        '
        Me.cdOptions.AnyColor = True
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(256, 368)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(88, 24)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(448, 368)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnDefault
        '
        Me.btnDefault.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDefault.Location = New System.Drawing.Point(352, 368)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(88, 24)
        Me.btnDefault.TabIndex = 2
        Me.btnDefault.Text = "Default"
        '
        'cmSample
        '
        Me.cmSample.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miPraise1, Me.miSep0, Me.miPraise2, Me.miPraise3, Me.miPraise4, Me.miSep1, Me.miPraise5})
        '
        'miPraise1
        '
        Me.miPraise1.Index = 0
        Me.miPraise1.OwnerDraw = True
        Me.miPraise1.Text = "Glory to the Almighty God"
        '
        'miSep0
        '
        Me.miSep0.Index = 1
        Me.miSep0.OwnerDraw = True
        Me.miSep0.Text = "-"
        '
        'miPraise2
        '
        Me.miPraise2.Index = 2
        Me.miPraise2.OwnerDraw = True
        Me.miPraise2.Text = "Glory to Father"
        '
        'miPraise3
        '
        Me.miPraise3.Index = 3
        Me.miPraise3.OwnerDraw = True
        Me.miPraise3.Text = "Glory to Jesus"
        '
        'miPraise4
        '
        Me.miPraise4.Index = 4
        Me.miPraise4.OwnerDraw = True
        Me.miPraise4.Text = "Glory to Holy Spirit"
        '
        'miSep1
        '
        Me.miSep1.Index = 5
        Me.miSep1.OwnerDraw = True
        Me.miSep1.Text = "-"
        '
        'miPraise5
        '
        Me.miPraise5.Index = 6
        Me.miPraise5.OwnerDraw = True
        Me.miPraise5.Text = "Praise the Almighty God"
        '
        'ilIcons
        '
        Me.ilIcons.ImageStream = CType(resources.GetObject("ilIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.ilIcons.Images.SetKeyName(0, "")
        Me.ilIcons.Images.SetKeyName(1, "")
        Me.ilIcons.Images.SetKeyName(2, "")
        '
        'frmOptions
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(546, 400)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnDefault)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.tcOptions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "::: Options :::..."
        Me.tcOptions.ResumeLayout(False)
        Me.tpGeneral.ResumeLayout(False)
        Me.tpGeneral.PerformLayout()
        Me.tcChapter.ResumeLayout(False)
        Me.tbEnglish.ResumeLayout(False)
        Me.gbEChapter.ResumeLayout(False)
        Me.tpTamil.ResumeLayout(False)
        Me.gbTChapter.ResumeLayout(False)
        Me.gbBookName.ResumeLayout(False)
        Me.gbBookAndChapter.ResumeLayout(False)
        Me.gbBookAndChapter.PerformLayout()
        Me.tpChapter.ResumeLayout(False)
        Me.tpChapter.PerformLayout()
        Me.tpMenu.ResumeLayout(False)
        Me.gbMenu.ResumeLayout(False)
        Me.gbMenu.PerformLayout()
        Me.gbUser.ResumeLayout(False)
        Me.gbUser.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tcOptions As System.Windows.Forms.TabControl
    Friend WithEvents tpGeneral As System.Windows.Forms.TabPage
    Friend WithEvents tpChapter As System.Windows.Forms.TabPage
    Friend WithEvents gbBookAndChapter As System.Windows.Forms.GroupBox
    Friend WithEvents rbBCDefault As System.Windows.Forms.RadioButton
    Friend WithEvents rbBCUser As System.Windows.Forms.RadioButton
    Friend WithEvents cdOptions As System.Windows.Forms.ColorDialog
    Friend WithEvents lblBCPreview As System.Windows.Forms.Label
    Friend WithEvents lblBCSample As System.Windows.Forms.Label
    Friend WithEvents lblBCForeColor As System.Windows.Forms.Label
    Friend WithEvents btnBCForeColor As System.Windows.Forms.Button
    Friend WithEvents btnBCBackColor As System.Windows.Forms.Button
    Friend WithEvents lblBCBackColor As System.Windows.Forms.Label
    Friend WithEvents lblDefault As System.Windows.Forms.Label
    Friend WithEvents cboBible As System.Windows.Forms.ComboBox
    Friend WithEvents lblEnglishFont As System.Windows.Forms.Label
    Friend WithEvents fdOptions As System.Windows.Forms.FontDialog
    Friend WithEvents btnEnglishFont As System.Windows.Forms.Button
    Friend WithEvents btnTamilFont As System.Windows.Forms.Button
    Friend WithEvents lblTamilFont As System.Windows.Forms.Label
    Friend WithEvents gbBookName As System.Windows.Forms.GroupBox
    Friend WithEvents rbShort As System.Windows.Forms.RadioButton
    Friend WithEvents rbLong As System.Windows.Forms.RadioButton
    Friend WithEvents lblEye As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblChapterLook As System.Windows.Forms.Label
    Friend WithEvents cboChapterLook As System.Windows.Forms.ComboBox
    Friend WithEvents rtfPreview As System.Windows.Forms.RichTextBox
    Friend WithEvents tcChapter As System.Windows.Forms.TabControl
    Friend WithEvents tbEnglish As System.Windows.Forms.TabPage
    Friend WithEvents tpTamil As System.Windows.Forms.TabPage
    Friend WithEvents imglstEye As System.Windows.Forms.ImageList
    Friend WithEvents gbEChapter As System.Windows.Forms.GroupBox
    Friend WithEvents lblECBackColorSample As System.Windows.Forms.Label
    Friend WithEvents btnECBackColor As System.Windows.Forms.Button
    Friend WithEvents lblECBackColor As System.Windows.Forms.Label
    Friend WithEvents lblECNumberSample As System.Windows.Forms.Label
    Friend WithEvents btnECNumberColor As System.Windows.Forms.Button
    Friend WithEvents lblECNumberColor As System.Windows.Forms.Label
    Friend WithEvents lblECForeColorSample As System.Windows.Forms.Label
    Friend WithEvents btnECForeColor As System.Windows.Forms.Button
    Friend WithEvents lblECForeColor As System.Windows.Forms.Label
    Friend WithEvents rbECUser As System.Windows.Forms.RadioButton
    Friend WithEvents rbECDefault As System.Windows.Forms.RadioButton
    Friend WithEvents gbTChapter As System.Windows.Forms.GroupBox
    Friend WithEvents lblTCBackColorSample As System.Windows.Forms.Label
    Friend WithEvents btnTCBackColor As System.Windows.Forms.Button
    Friend WithEvents lblTCBackColor As System.Windows.Forms.Label
    Friend WithEvents lblTCNumberSample As System.Windows.Forms.Label
    Friend WithEvents btnTCNumberColor As System.Windows.Forms.Button
    Friend WithEvents lblTCNumberColor As System.Windows.Forms.Label
    Friend WithEvents btnTCForeColor As System.Windows.Forms.Button
    Friend WithEvents lblTCForeColor As System.Windows.Forms.Label
    Friend WithEvents rbTCUser As System.Windows.Forms.RadioButton
    Friend WithEvents rbTCDefault As System.Windows.Forms.RadioButton
    Friend WithEvents lblTCForeColorSample As System.Windows.Forms.Label
    Friend WithEvents btnDefault As System.Windows.Forms.Button
    Friend WithEvents tpMenu As System.Windows.Forms.TabPage
    Friend WithEvents gbMenu As System.Windows.Forms.GroupBox
    Friend WithEvents cboMenuStyle As System.Windows.Forms.ComboBox
    Friend WithEvents lblBg As System.Windows.Forms.Label
    Friend WithEvents lblMenuBg As System.Windows.Forms.Label
    Friend WithEvents btnBg As System.Windows.Forms.Button
    Friend WithEvents btnFg As System.Windows.Forms.Button
    Friend WithEvents lblMenuFg As System.Windows.Forms.Label
    Friend WithEvents lblFg As System.Windows.Forms.Label
    Friend WithEvents lblSb As System.Windows.Forms.Label
    Friend WithEvents btnSbA As System.Windows.Forms.Button
    Friend WithEvents lblMenuSbA As System.Windows.Forms.Label
    Friend WithEvents btnSbB As System.Windows.Forms.Button
    Friend WithEvents lblMenuSbB As System.Windows.Forms.Label
    Friend WithEvents btnSelB As System.Windows.Forms.Button
    Friend WithEvents lblMenuSelB As System.Windows.Forms.Label
    Friend WithEvents btnSelA As System.Windows.Forms.Button
    Friend WithEvents lblMenuSelA As System.Windows.Forms.Label
    Friend WithEvents lblSel As System.Windows.Forms.Label
    Friend WithEvents btnSel As System.Windows.Forms.Button
    Friend WithEvents lblMenuSel As System.Windows.Forms.Label
    Friend WithEvents btnSep As System.Windows.Forms.Button
    Friend WithEvents lblMenuSep As System.Windows.Forms.Label
    Friend WithEvents lblSep As System.Windows.Forms.Label
    Friend WithEvents lblSelect As System.Windows.Forms.Label
    Friend WithEvents chkHazy As System.Windows.Forms.CheckBox
    Friend WithEvents lblSample As System.Windows.Forms.Label
    Friend WithEvents btnMenuFont As System.Windows.Forms.Button
    Friend WithEvents chkShadow As System.Windows.Forms.CheckBox
    Friend WithEvents gbUser As System.Windows.Forms.GroupBox
    Friend WithEvents cmSample As System.Windows.Forms.ContextMenu
    Friend WithEvents miPraise1 As System.Windows.Forms.MenuItem
    Friend WithEvents miPraise2 As System.Windows.Forms.MenuItem
    Friend WithEvents miPraise3 As System.Windows.Forms.MenuItem
    Friend WithEvents miPraise4 As System.Windows.Forms.MenuItem
    Friend WithEvents miPraise5 As System.Windows.Forms.MenuItem
    Friend WithEvents miSep0 As System.Windows.Forms.MenuItem
    Friend WithEvents miSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents ilIcons As System.Windows.Forms.ImageList
End Class
End Namespace
