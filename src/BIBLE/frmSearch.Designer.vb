Namespace Bible
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearch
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

    Friend WithEvents cboFind As System.Windows.Forms.ComboBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents gbCriteria As System.Windows.Forms.GroupBox
    Friend WithEvents rbAllWords As System.Windows.Forms.RadioButton
    Friend WithEvents rbAnyWord As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents gbSearchRange As System.Windows.Forms.GroupBox
    Friend WithEvents rbWholeBible As System.Windows.Forms.RadioButton
    Friend WithEvents rbSpecified As System.Windows.Forms.RadioButton
    Friend WithEvents rbOldTestament As System.Windows.Forms.RadioButton
    Friend WithEvents cboBookFrom As System.Windows.Forms.ComboBox
    Friend WithEvents cboBookTo As System.Windows.Forms.ComboBox
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents rtfVerse As System.Windows.Forms.RichTextBox
    Friend WithEvents lvwResult As System.Windows.Forms.ListView
    Friend WithEvents chLocation As System.Windows.Forms.ColumnHeader
    Friend WithEvents chVerse As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkLanguage As System.Windows.Forms.CheckBox
    Friend WithEvents rbNewTestament As System.Windows.Forms.RadioButton
    Friend WithEvents cboBook As System.Windows.Forms.ComboBox
    Friend WithEvents chBookId As System.Windows.Forms.ColumnHeader
    Friend WithEvents rbPhrase As System.Windows.Forms.RadioButton
    Friend WithEvents cbPartial As System.Windows.Forms.CheckBox
    Friend WithEvents lblExclude As System.Windows.Forms.Label
    Friend WithEvents tbExclude As System.Windows.Forms.TextBox
    Friend WithEvents hpSearch As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearch))
        Me.cboFind = New System.Windows.Forms.ComboBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnAccept = New System.Windows.Forms.Button()
        Me.gbCriteria = New System.Windows.Forms.GroupBox()
        Me.tbExclude = New System.Windows.Forms.TextBox()
        Me.lblExclude = New System.Windows.Forms.Label()
        Me.cbPartial = New System.Windows.Forms.CheckBox()
        Me.rbPhrase = New System.Windows.Forms.RadioButton()
        Me.rbAnyWord = New System.Windows.Forms.RadioButton()
        Me.rbAllWords = New System.Windows.Forms.RadioButton()
        Me.gbSearchRange = New System.Windows.Forms.GroupBox()
        Me.cboBook = New System.Windows.Forms.ComboBox()
        Me.cboBookTo = New System.Windows.Forms.ComboBox()
        Me.cboBookFrom = New System.Windows.Forms.ComboBox()
        Me.rbNewTestament = New System.Windows.Forms.RadioButton()
        Me.rbOldTestament = New System.Windows.Forms.RadioButton()
        Me.rbSpecified = New System.Windows.Forms.RadioButton()
        Me.rbWholeBible = New System.Windows.Forms.RadioButton()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.lvwResult = New System.Windows.Forms.ListView()
        Me.chLocation = New System.Windows.Forms.ColumnHeader()
        Me.chVerse = New System.Windows.Forms.ColumnHeader()
        Me.chBookId = New System.Windows.Forms.ColumnHeader()
        Me.rtfVerse = New System.Windows.Forms.RichTextBox()
        Me.chkLanguage = New System.Windows.Forms.CheckBox()
        Me.hpSearch = New System.Windows.Forms.HelpProvider()
        Me.gbCriteria.SuspendLayout()
        Me.gbSearchRange.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboFind
        '
        Me.hpSearch.SetHelpString(Me.cboFind, "Enter your search text here. Already used strings can be selected from the drop down box.")
        Me.cboFind.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cboFind.ItemHeight = 13
        Me.cboFind.Location = New System.Drawing.Point(8, 8)
        Me.cboFind.Name = "cboFind"
        Me.hpSearch.SetShowHelp(Me.cboFind, True)
        Me.cboFind.Size = New System.Drawing.Size(288, 21)
        Me.cboFind.Sorted = True
        Me.cboFind.TabIndex = 0
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.Beige
        Me.btnSearch.Enabled = False
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpSearch.SetHelpString(Me.btnSearch, "Starts the search.")
        Me.btnSearch.Location = New System.Drawing.Point(304, 8)
        Me.btnSearch.Name = "btnSearch"
        Me.hpSearch.SetShowHelp(Me.btnSearch, True)
        Me.btnSearch.Size = New System.Drawing.Size(72, 21)
        Me.btnSearch.TabIndex = 6
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'btnAccept
        '
        Me.btnAccept.Enabled = False
        Me.btnAccept.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpSearch.SetHelpString(Me.btnAccept, "Adds all the resultant verses in the Search Result drop-down box.")
        Me.btnAccept.Location = New System.Drawing.Point(304, 32)
        Me.btnAccept.Name = "btnAccept"
        Me.hpSearch.SetShowHelp(Me.btnAccept, True)
        Me.btnAccept.Size = New System.Drawing.Size(72, 21)
        Me.btnAccept.TabIndex = 7
        Me.btnAccept.Text = "Accept"
        '
        'gbCriteria
        '
        Me.gbCriteria.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gbCriteria.BackgroundImage = CType(resources.GetObject("gbCriteria.BackgroundImage"), System.Drawing.Image)
        Me.gbCriteria.Controls.Add(Me.tbExclude)
        Me.gbCriteria.Controls.Add(Me.lblExclude)
        Me.gbCriteria.Controls.Add(Me.cbPartial)
        Me.gbCriteria.Controls.Add(Me.rbPhrase)
        Me.gbCriteria.Controls.Add(Me.rbAnyWord)
        Me.gbCriteria.Controls.Add(Me.rbAllWords)
        Me.gbCriteria.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbCriteria.Location = New System.Drawing.Point(8, 32)
        Me.gbCriteria.Name = "gbCriteria"
        Me.gbCriteria.Size = New System.Drawing.Size(288, 64)
        Me.gbCriteria.TabIndex = 1
        Me.gbCriteria.TabStop = False
        Me.gbCriteria.Tag = "0"
        Me.gbCriteria.Text = "[ Find verses containing ]"
        '
        'tbExclude
        '
        Me.hpSearch.SetHelpString(Me.tbExclude, "Search exclude the string")
        Me.tbExclude.Location = New System.Drawing.Point(192, 38)
        Me.tbExclude.Name = "tbExclude"
        Me.hpSearch.SetShowHelp(Me.tbExclude, True)
        Me.tbExclude.Size = New System.Drawing.Size(88, 20)
        Me.tbExclude.TabIndex = 5
        '
        'lblExclude
        '
        Me.lblExclude.AutoSize = True
        Me.lblExclude.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblExclude.Location = New System.Drawing.Point(147, 42)
        Me.lblExclude.Name = "lblExclude"
        Me.lblExclude.Size = New System.Drawing.Size(48, 13)
        Me.lblExclude.TabIndex = 4
        Me.lblExclude.Text = "E&xclude:"
        '
        'cbPartial
        '
        Me.cbPartial.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpSearch.SetHelpString(Me.cbPartial, "Search for verses containing partial match of the search string.")
        Me.cbPartial.Location = New System.Drawing.Point(8, 40)
        Me.cbPartial.Name = "cbPartial"
        Me.hpSearch.SetShowHelp(Me.cbPartial, True)
        Me.cbPartial.Size = New System.Drawing.Size(120, 16)
        Me.cbPartial.TabIndex = 3
        Me.cbPartial.Text = "Include partial &match"
        '
        'rbPhrase
        '
        Me.rbPhrase.BackColor = System.Drawing.Color.GhostWhite
        Me.rbPhrase.BackgroundImage = CType(resources.GetObject("rbPhrase.BackgroundImage"), System.Drawing.Image)
        Me.rbPhrase.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpSearch.SetHelpString(Me.rbPhrase, "Phrase - Search for verses containing the phrase. (Example) ""Jesus Christ"" - Searches for verses containing phrase ""Jesus Christ""")
        Me.rbPhrase.Location = New System.Drawing.Point(160, 16)
        Me.rbPhrase.Name = "rbPhrase"
        Me.hpSearch.SetShowHelp(Me.rbPhrase, True)
        Me.rbPhrase.Size = New System.Drawing.Size(56, 16)
        Me.rbPhrase.TabIndex = 2
        Me.rbPhrase.Text = "&Phrase"
        Me.rbPhrase.UseVisualStyleBackColor = False
        '
        'rbAnyWord
        '
        Me.rbAnyWord.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpSearch.SetHelpString(Me.rbAnyWord, "Any Words - Search for verses containing any of the words in the search string. (Example) ""Jesus Christ"" - Searches for verses containing ""Jesus"" or ""Christ"".")
        Me.rbAnyWord.Location = New System.Drawing.Point(80, 16)
        Me.rbAnyWord.Name = "rbAnyWord"
        Me.hpSearch.SetShowHelp(Me.rbAnyWord, True)
        Me.rbAnyWord.Size = New System.Drawing.Size(72, 16)
        Me.rbAnyWord.TabIndex = 1
        Me.rbAnyWord.Text = "A&ny words"
        '
        'rbAllWords
        '
        Me.rbAllWords.Checked = True
        Me.rbAllWords.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpSearch.SetHelpString(Me.rbAllWords, "Search for verses containing all the words in the search string. (Example) ""Jesus Christ"" - Searches for verses containing ""Jesus"" and ""Christ"".")
        Me.rbAllWords.Location = New System.Drawing.Point(8, 16)
        Me.rbAllWords.Name = "rbAllWords"
        Me.hpSearch.SetShowHelp(Me.rbAllWords, True)
        Me.rbAllWords.Size = New System.Drawing.Size(64, 16)
        Me.rbAllWords.TabIndex = 0
        Me.rbAllWords.TabStop = True
        Me.rbAllWords.Text = "A&ll words"
        '
        'gbSearchRange
        '
        Me.gbSearchRange.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gbSearchRange.BackgroundImage = CType(resources.GetObject("gbSearchRange.BackgroundImage"), System.Drawing.Image)
        Me.gbSearchRange.Controls.Add(Me.cboBook)
        Me.gbSearchRange.Controls.Add(Me.cboBookTo)
        Me.gbSearchRange.Controls.Add(Me.cboBookFrom)
        Me.gbSearchRange.Controls.Add(Me.rbNewTestament)
        Me.gbSearchRange.Controls.Add(Me.rbOldTestament)
        Me.gbSearchRange.Controls.Add(Me.rbSpecified)
        Me.gbSearchRange.Controls.Add(Me.rbWholeBible)
        Me.gbSearchRange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbSearchRange.Location = New System.Drawing.Point(8, 99)
        Me.gbSearchRange.Name = "gbSearchRange"
        Me.gbSearchRange.Size = New System.Drawing.Size(368, 88)
        Me.gbSearchRange.TabIndex = 2
        Me.gbSearchRange.TabStop = False
        Me.gbSearchRange.Tag = "0"
        Me.gbSearchRange.Text = "[ Search Range ]"
        '
        'cboBook
        '
        Me.cboBook.Enabled = False
        Me.cboBook.Location = New System.Drawing.Point(296, 8)
        Me.cboBook.Name = "cboBook"
        Me.cboBook.Size = New System.Drawing.Size(64, 21)
        Me.cboBook.TabIndex = 6
        Me.cboBook.TabStop = False
        Me.cboBook.Visible = False
        '
        'cboBookTo
        '
        Me.cboBookTo.BackColor = System.Drawing.Color.Snow
        Me.cboBookTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBookTo.Enabled = False
        Me.cboBookTo.Location = New System.Drawing.Point(112, 59)
        Me.cboBookTo.Name = "cboBookTo"
        Me.cboBookTo.Size = New System.Drawing.Size(248, 21)
        Me.cboBookTo.TabIndex = 5
        '
        'cboBookFrom
        '
        Me.cboBookFrom.BackColor = System.Drawing.Color.Snow
        Me.cboBookFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBookFrom.Enabled = False
        Me.cboBookFrom.Location = New System.Drawing.Point(112, 32)
        Me.cboBookFrom.Name = "cboBookFrom"
        Me.cboBookFrom.Size = New System.Drawing.Size(248, 21)
        Me.cboBookFrom.TabIndex = 4
        '
        'rbNewTestament
        '
        Me.rbNewTestament.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpSearch.SetHelpString(Me.rbNewTestament, "Search for verses in the New Testament.")
        Me.rbNewTestament.Location = New System.Drawing.Point(8, 64)
        Me.rbNewTestament.Name = "rbNewTestament"
        Me.hpSearch.SetShowHelp(Me.rbNewTestament, True)
        Me.rbNewTestament.Size = New System.Drawing.Size(104, 16)
        Me.rbNewTestament.TabIndex = 2
        Me.rbNewTestament.Text = "&New Testament"
        '
        'rbOldTestament
        '
        Me.rbOldTestament.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpSearch.SetHelpString(Me.rbOldTestament, "Search for verses in the Old Testament.")
        Me.rbOldTestament.Location = New System.Drawing.Point(8, 40)
        Me.rbOldTestament.Name = "rbOldTestament"
        Me.hpSearch.SetShowHelp(Me.rbOldTestament, True)
        Me.rbOldTestament.Size = New System.Drawing.Size(96, 16)
        Me.rbOldTestament.TabIndex = 1
        Me.rbOldTestament.Text = "&Old Testament"
        '
        'rbSpecified
        '
        Me.rbSpecified.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpSearch.SetHelpString(Me.rbSpecified, "Search for verses in the user selected books.")
        Me.rbSpecified.Location = New System.Drawing.Point(112, 16)
        Me.rbSpecified.Name = "rbSpecified"
        Me.hpSearch.SetShowHelp(Me.rbSpecified, True)
        Me.rbSpecified.Size = New System.Drawing.Size(80, 16)
        Me.rbSpecified.TabIndex = 3
        Me.rbSpecified.Text = "&Specified"
        '
        'rbWholeBible
        '
        Me.rbWholeBible.Checked = True
        Me.rbWholeBible.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpSearch.SetHelpString(Me.rbWholeBible, "Search for verses in the whole Bible.")
        Me.rbWholeBible.Location = New System.Drawing.Point(8, 16)
        Me.rbWholeBible.Name = "rbWholeBible"
        Me.hpSearch.SetShowHelp(Me.rbWholeBible, True)
        Me.rbWholeBible.Size = New System.Drawing.Size(80, 16)
        Me.rbWholeBible.TabIndex = 0
        Me.rbWholeBible.TabStop = True
        Me.rbWholeBible.Text = "&Whole Bible"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpSearch.SetHelpString(Me.btnCancel, "Close this dialog box.")
        Me.btnCancel.Location = New System.Drawing.Point(304, 56)
        Me.btnCancel.Name = "btnCancel"
        Me.hpSearch.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(72, 21)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'lblResult
        '
        Me.lblResult.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblResult.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblResult.Location = New System.Drawing.Point(8, 190)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(368, 16)
        Me.lblResult.TabIndex = 3
        Me.lblResult.Text = "...::: Praise the LORD for ever and ever ... :::.."
        Me.lblResult.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvwResult
        '
        Me.lvwResult.BackColor = System.Drawing.Color.Snow
        Me.lvwResult.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chLocation, Me.chVerse, Me.chBookId})
        Me.lvwResult.FullRowSelect = True
        Me.lvwResult.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.hpSearch.SetHelpString(Me.lvwResult, "Double click to goto the chapter containing selected verse.")
        Me.lvwResult.HideSelection = False
        Me.lvwResult.Location = New System.Drawing.Point(8, 208)
        Me.lvwResult.MultiSelect = False
        Me.lvwResult.Name = "lvwResult"
        Me.hpSearch.SetShowHelp(Me.lvwResult, True)
        Me.lvwResult.Size = New System.Drawing.Size(368, 132)
        Me.lvwResult.TabIndex = 4
        Me.lvwResult.UseCompatibleStateImageBehavior = False
        Me.lvwResult.View = System.Windows.Forms.View.Details
        '
        'chLocation
        '
        Me.chLocation.Text = "Location"
        Me.chLocation.Width = 90
        '
        'chVerse
        '
        Me.chVerse.Text = "Verse"
        Me.chVerse.Width = 250
        '
        'chBookId
        '
        Me.chBookId.Text = "Book Id"
        Me.chBookId.Width = 0
        '
        'rtfVerse
        '
        Me.rtfVerse.BackColor = System.Drawing.Color.Snow
        Me.rtfVerse.Location = New System.Drawing.Point(8, 343)
        Me.rtfVerse.Name = "rtfVerse"
        Me.rtfVerse.ReadOnly = True
        Me.rtfVerse.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtfVerse.Size = New System.Drawing.Size(368, 120)
        Me.rtfVerse.TabIndex = 5
        Me.rtfVerse.TabStop = False
        Me.rtfVerse.Text = ""
        '
        'chkLanguage
        '
        Me.chkLanguage.Checked = True
        Me.chkLanguage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLanguage.Enabled = False
        Me.chkLanguage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpSearch.SetHelpString(Me.chkLanguage, "Switch between the languages.")
        Me.chkLanguage.Location = New System.Drawing.Point(304, 80)
        Me.chkLanguage.Name = "chkLanguage"
        Me.hpSearch.SetShowHelp(Me.chkLanguage, True)
        Me.chkLanguage.Size = New System.Drawing.Size(72, 16)
        Me.chkLanguage.TabIndex = 3
        Me.chkLanguage.Text = "Language"
        '
        'frmSearch
        '
        Me.AcceptButton = Me.btnSearch
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(384, 471)
        Me.Controls.Add(Me.chkLanguage)
        Me.Controls.Add(Me.rtfVerse)
        Me.Controls.Add(Me.lvwResult)
        Me.Controls.Add(Me.lblResult)
        Me.Controls.Add(Me.gbSearchRange)
        Me.Controls.Add(Me.gbCriteria)
        Me.Controls.Add(Me.btnAccept)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.cboFind)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "::: Search :::"
        Me.gbCriteria.ResumeLayout(False)
        Me.gbCriteria.PerformLayout()
        Me.gbSearchRange.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
