Partial Class frmNotes
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dgViewNotes As WIC.Windows.Common.DataGrid
    Friend WithEvents btnCreateGeneralNote As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtNoteText As System.Windows.Forms.TextBox
    Friend WithEvents grpNotesList As WIC.Windows.Common.GroupBox
    Friend WithEvents grpNoteText As WIC.Windows.Common.GroupBox
    Friend WithEvents hpNonWicWoman As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grpNotesList = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgViewNotes = New WIC.Windows.Common.DataGrid()
        Me.grpNoteText = New WIC.Windows.Common.GroupBox(Me.components)
        Me.txtNoteText = New System.Windows.Forms.TextBox()
        Me.btnCreateGeneralNote = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.hpNonWicWoman = New System.Windows.Forms.HelpProvider()
        Me.grpNotesList.SuspendLayout()
        CType(Me.dgViewNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNoteText.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpNotesList
        '
        Me.grpNotesList.Controls.Add(Me.dgViewNotes)
        Me.grpNotesList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpNotesList.Location = New System.Drawing.Point(8, 8)
        Me.grpNotesList.Name = "grpNotesList"
        Me.grpNotesList.Size = New System.Drawing.Size(656, 184)
        Me.grpNotesList.TabIndex = 1
        Me.grpNotesList.TabStop = False
        Me.grpNotesList.Text = "Notes for WIC Outreach Woman"
        '
        'dgViewNotes
        '
        Me.dgViewNotes.AllowNavigation = False
        Me.dgViewNotes.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgViewNotes.CaptionVisible = False
        Me.dgViewNotes.DataMember = ""
        Me.dgViewNotes.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgViewNotes.Location = New System.Drawing.Point(4, 16)
        Me.dgViewNotes.Mode = WIC.Windows.Common.SelectionMode.FullRowSelect
        Me.dgViewNotes.Name = "dgViewNotes"
        Me.dgViewNotes.RowHeadersVisible = False
        Me.dgViewNotes.RowHeaderWidth = 0
        Me.dgViewNotes.Size = New System.Drawing.Size(648, 164)
        Me.dgViewNotes.TabIndex = 0
        '
        'grpNoteText
        '
        Me.grpNoteText.Controls.Add(Me.txtNoteText)
        Me.grpNoteText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpNoteText.Location = New System.Drawing.Point(8, 196)
        Me.grpNoteText.Name = "grpNoteText"
        Me.grpNoteText.Size = New System.Drawing.Size(656, 208)
        Me.grpNoteText.TabIndex = 2
        Me.grpNoteText.TabStop = False
        Me.grpNoteText.Text = "Selected Note Text"
        '
        'txtNoteText
        '
        Me.txtNoteText.BackColor = System.Drawing.SystemColors.Window
        Me.txtNoteText.Location = New System.Drawing.Point(4, 16)
        Me.txtNoteText.Multiline = True
        Me.txtNoteText.Name = "txtNoteText"
        Me.txtNoteText.ReadOnly = True
        Me.txtNoteText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNoteText.Size = New System.Drawing.Size(648, 188)
        Me.txtNoteText.TabIndex = 0
        Me.txtNoteText.Text = ""
        '
        'btnCreateGeneralNote
        '
        Me.btnCreateGeneralNote.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCreateGeneralNote.Location = New System.Drawing.Point(480, 420)
        Me.btnCreateGeneralNote.Name = "btnCreateGeneralNote"
        Me.btnCreateGeneralNote.Size = New System.Drawing.Size(96, 23)
        Me.btnCreateGeneralNote.TabIndex = 5
        Me.btnCreateGeneralNote.Text = "Create &Note"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(588, 420)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        '
        'frmNotes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(670, 452)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnCreateGeneralNote)
        Me.Controls.Add(Me.grpNoteText)
        Me.Controls.Add(Me.grpNotesList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb((CType(255, Byte)), (CType(128, Byte)), (CType(0, Byte)))
        Me.hpNonWicWoman.SetHelpKeyword(Me, "otherbpi\view_notes_screen.htm")
        Me.hpNonWicWoman.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNotes"
        Me.hpNonWicWoman.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Notes"
        Me.grpNotesList.ResumeLayout(False)
        CType(Me.dgViewNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNoteText.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
