Namespace Bible
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFind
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
    Friend WithEvents cboFind As System.Windows.Forms.ComboBox
    Friend WithEvents chkMatchWholeWord As System.Windows.Forms.CheckBox
    Friend WithEvents chkLanguage As System.Windows.Forms.CheckBox
    Friend WithEvents gbFindFrom As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindNext As System.Windows.Forms.Button
    Friend WithEvents btnFindAll As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents rbBegining As System.Windows.Forms.RadioButton
    Friend WithEvents rbCurrent As System.Windows.Forms.RadioButton
    Friend WithEvents chkMatchCase As System.Windows.Forms.CheckBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFind))
        Me.cboFind = New System.Windows.Forms.ComboBox
        Me.chkMatchWholeWord = New System.Windows.Forms.CheckBox
        Me.chkMatchCase = New System.Windows.Forms.CheckBox
        Me.chkLanguage = New System.Windows.Forms.CheckBox
        Me.gbFindFrom = New System.Windows.Forms.GroupBox
        Me.rbCurrent = New System.Windows.Forms.RadioButton
        Me.rbBegining = New System.Windows.Forms.RadioButton
        Me.btnFindNext = New System.Windows.Forms.Button
        Me.btnFindAll = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.gbFindFrom.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboFind
        '
        Me.cboFind.Location = New System.Drawing.Point(8, 8)
        Me.cboFind.Name = "cboFind"
        Me.cboFind.Size = New System.Drawing.Size(288, 21)
        Me.cboFind.TabIndex = 0
        '
        'chkMatchWholeWord
        '
        Me.chkMatchWholeWord.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkMatchWholeWord.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMatchWholeWord.Location = New System.Drawing.Point(8, 32)
        Me.chkMatchWholeWord.Name = "chkMatchWholeWord"
        Me.chkMatchWholeWord.Size = New System.Drawing.Size(120, 24)
        Me.chkMatchWholeWord.TabIndex = 1
        Me.chkMatchWholeWord.Text = "Match Whole Word"
        Me.chkMatchWholeWord.UseVisualStyleBackColor = False
        '
        'chkMatchCase
        '
        Me.chkMatchCase.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkMatchCase.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMatchCase.Location = New System.Drawing.Point(8, 56)
        Me.chkMatchCase.Name = "chkMatchCase"
        Me.chkMatchCase.Size = New System.Drawing.Size(80, 16)
        Me.chkMatchCase.TabIndex = 2
        Me.chkMatchCase.Text = "Match Case"
        Me.chkMatchCase.UseVisualStyleBackColor = False
        '
        'chkLanguage
        '
        Me.chkLanguage.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkLanguage.Checked = True
        Me.chkLanguage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLanguage.Enabled = False
        Me.chkLanguage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLanguage.Location = New System.Drawing.Point(8, 80)
        Me.chkLanguage.Name = "chkLanguage"
        Me.chkLanguage.Size = New System.Drawing.Size(104, 16)
        Me.chkLanguage.TabIndex = 3
        Me.chkLanguage.Text = "Language"
        Me.chkLanguage.UseVisualStyleBackColor = False
        '
        'gbFindFrom
        '
        Me.gbFindFrom.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gbFindFrom.BackgroundImage = CType(resources.GetObject("gbFindFrom.BackgroundImage"), System.Drawing.Image)
        Me.gbFindFrom.Controls.Add(Me.rbCurrent)
        Me.gbFindFrom.Controls.Add(Me.rbBegining)
        Me.gbFindFrom.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbFindFrom.Location = New System.Drawing.Point(160, 32)
        Me.gbFindFrom.Name = "gbFindFrom"
        Me.gbFindFrom.Size = New System.Drawing.Size(136, 64)
        Me.gbFindFrom.TabIndex = 4
        Me.gbFindFrom.TabStop = False
        Me.gbFindFrom.Text = "[ Find from ]"
        '
        'rbCurrent
        '
        Me.rbCurrent.Checked = True
        Me.rbCurrent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbCurrent.Location = New System.Drawing.Point(8, 40)
        Me.rbCurrent.Name = "rbCurrent"
        Me.rbCurrent.Size = New System.Drawing.Size(104, 16)
        Me.rbCurrent.TabIndex = 1
        Me.rbCurrent.TabStop = True
        Me.rbCurrent.Text = "&Current Position"
        '
        'rbBegining
        '
        Me.rbBegining.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbBegining.Location = New System.Drawing.Point(8, 16)
        Me.rbBegining.Name = "rbBegining"
        Me.rbBegining.Size = New System.Drawing.Size(104, 16)
        Me.rbBegining.TabIndex = 0
        Me.rbBegining.Text = "Chapter &Begining"
        '
        'btnFindNext
        '
        Me.btnFindNext.Enabled = False
        Me.btnFindNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFindNext.Location = New System.Drawing.Point(304, 8)
        Me.btnFindNext.Name = "btnFindNext"
        Me.btnFindNext.Size = New System.Drawing.Size(72, 21)
        Me.btnFindNext.TabIndex = 5
        Me.btnFindNext.Text = "Find Next"
        '
        'btnFindAll
        '
        Me.btnFindAll.Enabled = False
        Me.btnFindAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFindAll.Location = New System.Drawing.Point(304, 32)
        Me.btnFindAll.Name = "btnFindAll"
        Me.btnFindAll.Size = New System.Drawing.Size(72, 21)
        Me.btnFindAll.TabIndex = 6
        Me.btnFindAll.Text = "Find All"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(304, 72)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 21)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'frmFind
        '
        Me.AcceptButton = Me.btnFindNext
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(384, 101)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnFindAll)
        Me.Controls.Add(Me.btnFindNext)
        Me.Controls.Add(Me.gbFindFrom)
        Me.Controls.Add(Me.chkLanguage)
        Me.Controls.Add(Me.chkMatchCase)
        Me.Controls.Add(Me.chkMatchWholeWord)
        Me.Controls.Add(Me.cboFind)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFind"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "::: Find :::..."
        Me.gbFindFrom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
