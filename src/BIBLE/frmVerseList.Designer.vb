Namespace Bible
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerseList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents chkLanguage As System.Windows.Forms.CheckBox
    Friend WithEvents lblVerseLists As System.Windows.Forms.Label
    Friend WithEvents cbVerseLists As System.Windows.Forms.ComboBox
    Friend WithEvents gbMaintainence As System.Windows.Forms.GroupBox
    Friend WithEvents tbTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblListName As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents lblVerses As System.Windows.Forms.Label
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnPlus As System.Windows.Forms.Button
    Friend WithEvents btnMinus As System.Windows.Forms.Button
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnOrder As System.Windows.Forms.Button
    Friend WithEvents rtbVerse As System.Windows.Forms.RichTextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lvVerse As System.Windows.Forms.ListView
    Friend WithEvents rtbNotes As System.Windows.Forms.RichTextBox
    Friend WithEvents chLocation As System.Windows.Forms.ColumnHeader
    Friend WithEvents chVerse As System.Windows.Forms.ColumnHeader
    Friend WithEvents cbBook As System.Windows.Forms.ComboBox
    Friend WithEvents chId As System.Windows.Forms.ColumnHeader
    Friend WithEvents ttVerseList As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVerseList))
        Me.chkLanguage = New System.Windows.Forms.CheckBox()
        Me.lblVerseLists = New System.Windows.Forms.Label()
        Me.cbVerseLists = New System.Windows.Forms.ComboBox()
        Me.gbMaintainence = New System.Windows.Forms.GroupBox()
        Me.cbBook = New System.Windows.Forms.ComboBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.tbTitle = New System.Windows.Forms.TextBox()
        Me.lblListName = New System.Windows.Forms.Label()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.lvVerse = New System.Windows.Forms.ListView()
        Me.chLocation = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chVerse = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chId = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblVerses = New System.Windows.Forms.Label()
        Me.rtbVerse = New System.Windows.Forms.RichTextBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.rtbNotes = New System.Windows.Forms.RichTextBox()
        Me.ttVerseList = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnOrder = New System.Windows.Forms.Button()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.btnMinus = New System.Windows.Forms.Button()
        Me.btnPlus = New System.Windows.Forms.Button()
        Me.gbMaintainence.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkLanguage
        '
        Me.chkLanguage.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkLanguage.Checked = True
        Me.chkLanguage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLanguage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLanguage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLanguage.Location = New System.Drawing.Point(8, 10)
        Me.chkLanguage.Name = "chkLanguage"
        Me.chkLanguage.Size = New System.Drawing.Size(56, 16)
        Me.chkLanguage.TabIndex = 0
        Me.chkLanguage.Text = "English"
        Me.ttVerseList.SetToolTip(Me.chkLanguage, "Select your language.")
        Me.chkLanguage.UseVisualStyleBackColor = False
        '
        'lblVerseLists
        '
        Me.lblVerseLists.AutoSize = True
        Me.lblVerseLists.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblVerseLists.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVerseLists.Location = New System.Drawing.Point(72, 12)
        Me.lblVerseLists.Name = "lblVerseLists"
        Me.lblVerseLists.Size = New System.Drawing.Size(61, 13)
        Me.lblVerseLists.TabIndex = 1
        Me.lblVerseLists.Text = "Verse Lists:"
        '
        'cbVerseLists
        '
        Me.cbVerseLists.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVerseLists.Location = New System.Drawing.Point(128, 8)
        Me.cbVerseLists.Name = "cbVerseLists"
        Me.cbVerseLists.Size = New System.Drawing.Size(248, 21)
        Me.cbVerseLists.TabIndex = 2
        '
        'gbMaintainence
        '
        Me.gbMaintainence.Controls.Add(Me.cbBook)
        Me.gbMaintainence.Controls.Add(Me.btnDelete)
        Me.gbMaintainence.Controls.Add(Me.btnEdit)
        Me.gbMaintainence.Controls.Add(Me.btnAdd)
        Me.gbMaintainence.Controls.Add(Me.tbTitle)
        Me.gbMaintainence.Controls.Add(Me.lblListName)
        Me.gbMaintainence.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbMaintainence.Location = New System.Drawing.Point(8, 32)
        Me.gbMaintainence.Name = "gbMaintainence"
        Me.gbMaintainence.Size = New System.Drawing.Size(296, 70)
        Me.gbMaintainence.TabIndex = 3
        Me.gbMaintainence.TabStop = False
        Me.gbMaintainence.Text = "[ Verse Lists Maintenance ]"
        '
        'cbBook
        '
        Me.cbBook.Location = New System.Drawing.Point(8, 40)
        Me.cbBook.Name = "cbBook"
        Me.cbBook.Size = New System.Drawing.Size(48, 21)
        Me.cbBook.TabIndex = 5
        Me.cbBook.TabStop = False
        Me.cbBook.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(224, 40)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(64, 23)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "Delete"
        Me.ttVerseList.SetToolTip(Me.btnDelete, "Deletes the existing verse list.")
        '
        'btnEdit
        '
        Me.btnEdit.Enabled = False
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(144, 40)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(64, 23)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "Edit"
        Me.ttVerseList.SetToolTip(Me.btnEdit, "Modifies the existing Verse List.")
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(64, 40)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(64, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "Add"
        Me.ttVerseList.SetToolTip(Me.btnAdd, "Creates a New Verse List.")
        '
        'tbTitle
        '
        Me.tbTitle.BackColor = System.Drawing.Color.White
        Me.tbTitle.Location = New System.Drawing.Point(64, 15)
        Me.tbTitle.Name = "tbTitle"
        Me.tbTitle.ReadOnly = True
        Me.tbTitle.Size = New System.Drawing.Size(224, 20)
        Me.tbTitle.TabIndex = 1
        Me.ttVerseList.SetToolTip(Me.tbTitle, "Enter the Verse Title.")
        '
        'lblListName
        '
        Me.lblListName.AutoSize = True
        Me.lblListName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblListName.Location = New System.Drawing.Point(8, 19)
        Me.lblListName.Name = "lblListName"
        Me.lblListName.Size = New System.Drawing.Size(57, 13)
        Me.lblListName.TabIndex = 0
        Me.lblListName.Text = "List Name:"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNotes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblNotes.Location = New System.Drawing.Point(8, 104)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(70, 15)
        Me.lblNotes.TabIndex = 4
        Me.lblNotes.Text = "::: Notes :::..."
        '
        'lvVerse
        '
        Me.lvVerse.BackColor = System.Drawing.Color.Snow
        Me.lvVerse.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chLocation, Me.chVerse, Me.chId})
        Me.lvVerse.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lvVerse.FullRowSelect = True
        Me.lvVerse.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvVerse.HideSelection = False
        Me.lvVerse.Location = New System.Drawing.Point(8, 232)
        Me.lvVerse.MultiSelect = False
        Me.lvVerse.Name = "lvVerse"
        Me.lvVerse.Size = New System.Drawing.Size(344, 120)
        Me.lvVerse.TabIndex = 6
        Me.ttVerseList.SetToolTip(Me.lvVerse, "Reference verse list.")
        Me.lvVerse.UseCompatibleStateImageBehavior = False
        Me.lvVerse.View = System.Windows.Forms.View.Details
        '
        'chLocation
        '
        Me.chLocation.Text = "Location"
        Me.chLocation.Width = 90
        '
        'chVerse
        '
        Me.chVerse.Text = "Verse"
        Me.chVerse.Width = 230
        '
        'chId
        '
        Me.chId.Text = "Id"
        Me.chId.Width = 0
        '
        'lblVerses
        '
        Me.lblVerses.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVerses.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVerses.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerses.Location = New System.Drawing.Point(72, 104)
        Me.lblVerses.Name = "lblVerses"
        Me.lblVerses.Size = New System.Drawing.Size(304, 15)
        Me.lblVerses.TabIndex = 7
        Me.lblVerses.Text = "0 verse list(s) found."
        Me.lblVerses.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rtbVerse
        '
        Me.rtbVerse.BackColor = System.Drawing.Color.Snow
        Me.rtbVerse.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbVerse.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.rtbVerse.Location = New System.Drawing.Point(8, 360)
        Me.rtbVerse.Name = "rtbVerse"
        Me.rtbVerse.ReadOnly = True
        Me.rtbVerse.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtbVerse.Size = New System.Drawing.Size(368, 88)
        Me.rtbVerse.TabIndex = 13
        Me.rtbVerse.Text = ""
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(312, 40)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(64, 23)
        Me.btnOk.TabIndex = 14
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(312, 72)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(64, 23)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        '
        'rtbNotes
        '
        Me.rtbNotes.BackColor = System.Drawing.Color.Snow
        Me.rtbNotes.Location = New System.Drawing.Point(8, 120)
        Me.rtbNotes.Name = "rtbNotes"
        Me.rtbNotes.ReadOnly = True
        Me.rtbNotes.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtbNotes.Size = New System.Drawing.Size(368, 104)
        Me.rtbNotes.TabIndex = 6
        Me.rtbNotes.Text = ""
        Me.ttVerseList.SetToolTip(Me.rtbNotes, "It's better to paste rtf notes here. (Use Wordpad or MS Word).")
        '
        'btnOrder
        '
        Me.btnOrder.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOrder.Image = CType(resources.GetObject("btnOrder.Image"), System.Drawing.Image)
        Me.btnOrder.Location = New System.Drawing.Point(354, 328)
        Me.btnOrder.Name = "btnOrder"
        Me.btnOrder.Size = New System.Drawing.Size(22, 22)
        Me.btnOrder.TabIndex = 12
        Me.ttVerseList.SetToolTip(Me.btnOrder, "Orders by Canonical Order.")
        '
        'btnDown
        '
        Me.btnDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDown.Image = CType(resources.GetObject("btnDown.Image"), System.Drawing.Image)
        Me.btnDown.Location = New System.Drawing.Point(354, 304)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(22, 22)
        Me.btnDown.TabIndex = 11
        Me.ttVerseList.SetToolTip(Me.btnDown, "Moves down the selected verse.")
        '
        'btnUp
        '
        Me.btnUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUp.Image = CType(resources.GetObject("btnUp.Image"), System.Drawing.Image)
        Me.btnUp.Location = New System.Drawing.Point(354, 280)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(22, 22)
        Me.btnUp.TabIndex = 10
        Me.ttVerseList.SetToolTip(Me.btnUp, "Moves up the selected verse.")
        '
        'btnMinus
        '
        Me.btnMinus.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnMinus.Image = CType(resources.GetObject("btnMinus.Image"), System.Drawing.Image)
        Me.btnMinus.Location = New System.Drawing.Point(354, 256)
        Me.btnMinus.Name = "btnMinus"
        Me.btnMinus.Size = New System.Drawing.Size(22, 22)
        Me.btnMinus.TabIndex = 9
        Me.ttVerseList.SetToolTip(Me.btnMinus, "Removes the selected verse.")
        '
        'btnPlus
        '
        Me.btnPlus.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPlus.Image = CType(resources.GetObject("btnPlus.Image"), System.Drawing.Image)
        Me.btnPlus.Location = New System.Drawing.Point(354, 232)
        Me.btnPlus.Name = "btnPlus"
        Me.btnPlus.Size = New System.Drawing.Size(22, 22)
        Me.btnPlus.TabIndex = 8
        Me.ttVerseList.SetToolTip(Me.btnPlus, "Adds a verse.")
        '
        'frmVerseList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(384, 456)
        Me.ControlBox = False
        Me.Controls.Add(Me.rtbNotes)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.rtbVerse)
        Me.Controls.Add(Me.btnOrder)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.btnMinus)
        Me.Controls.Add(Me.btnPlus)
        Me.Controls.Add(Me.lblVerses)
        Me.Controls.Add(Me.lvVerse)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.gbMaintainence)
        Me.Controls.Add(Me.cbVerseLists)
        Me.Controls.Add(Me.lblVerseLists)
        Me.Controls.Add(Me.chkLanguage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVerseList"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "::: Verse List :::"
        Me.ttVerseList.SetToolTip(Me, "This dialog box is used to add your own list of notes.  You can use the rtf forma" & _
                "t or text format notes.")
        Me.gbMaintainence.ResumeLayout(False)
        Me.gbMaintainence.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
