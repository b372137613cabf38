Namespace Bible
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerse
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

    Friend WithEvents cbBook As System.Windows.Forms.ComboBox
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents rtbVerse As System.Windows.Forms.RichTextBox
    Friend WithEvents cbChapter As System.Windows.Forms.ComboBox
    Friend WithEvents cbVerse As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVerse))
        Me.cbBook = New System.Windows.Forms.ComboBox
        Me.cbChapter = New System.Windows.Forms.ComboBox
        Me.cbVerse = New System.Windows.Forms.ComboBox
        Me.btnSelect = New System.Windows.Forms.Button
        Me.rtbVerse = New System.Windows.Forms.RichTextBox
        Me.SuspendLayout()
        '
        'cbBook
        '
        Me.cbBook.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBook.Location = New System.Drawing.Point(8, 8)
        Me.cbBook.Name = "cbBook"
        Me.cbBook.Size = New System.Drawing.Size(176, 21)
        Me.cbBook.TabIndex = 0
        '
        'cbChapter
        '
        Me.cbChapter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbChapter.Location = New System.Drawing.Point(184, 8)
        Me.cbChapter.MaxLength = 3
        Me.cbChapter.Name = "cbChapter"
        Me.cbChapter.Size = New System.Drawing.Size(64, 21)
        Me.cbChapter.TabIndex = 1
        '
        'cbVerse
        '
        Me.cbVerse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVerse.Location = New System.Drawing.Point(248, 8)
        Me.cbVerse.MaxLength = 3
        Me.cbVerse.Name = "cbVerse"
        Me.cbVerse.Size = New System.Drawing.Size(56, 21)
        Me.cbVerse.TabIndex = 2
        '
        'btnSelect
        '
        Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelect.Location = New System.Drawing.Point(304, 8)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(56, 21)
        Me.btnSelect.TabIndex = 4
        Me.btnSelect.Text = "Select"
        '
        'rtbVerse
        '
        Me.rtbVerse.BackColor = System.Drawing.Color.WhiteSmoke
        Me.rtbVerse.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbVerse.ForeColor = System.Drawing.Color.RoyalBlue
        Me.rtbVerse.Location = New System.Drawing.Point(8, 40)
        Me.rtbVerse.Name = "rtbVerse"
        Me.rtbVerse.ReadOnly = True
        Me.rtbVerse.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbVerse.Size = New System.Drawing.Size(352, 120)
        Me.rtbVerse.TabIndex = 3
        Me.rtbVerse.Text = ""
        '
        'frmVerse
        '
        Me.AcceptButton = Me.btnSelect
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(368, 170)
        Me.Controls.Add(Me.rtbVerse)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.cbVerse)
        Me.Controls.Add(Me.cbChapter)
        Me.Controls.Add(Me.cbBook)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVerse"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "::: Select Verse :::"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
