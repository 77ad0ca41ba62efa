Partial Class frmNotes
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpDisplay = New GroupBox(Me.components)
        Me.chkSystemNotes = New System.Windows.Forms.CheckBox
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.chkBFNotes = New System.Windows.Forms.CheckBox
        Me.chkGeneralNotes = New System.Windows.Forms.CheckBox
        Me.chkSoapNotes = New System.Windows.Forms.CheckBox
        Me.grpNotesList = New GroupBox(Me.components)
        Me.dgViewNotes = New DataGrid
        Me.grpNoteText = New GroupBox(Me.components)
        Me.txtNoteText = New System.Windows.Forms.TextBox
        Me.btnFullPageView = New System.Windows.Forms.Button
        Me.btnCreateSOAPNote = New System.Windows.Forms.Button
        Me.btnCreateGeneralNote = New System.Windows.Forms.Button
        Me.btnCreateBFNote = New System.Windows.Forms.Button
        Me.btnPrintNote = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpDisplay.SuspendLayout()
        Me.grpNotesList.SuspendLayout()
        CType(Me.dgViewNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNoteText.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDisplay
        '
        Me.grpDisplay.Controls.Add(Me.chkSystemNotes)
        Me.grpDisplay.Controls.Add(Me.btnRefresh)
        Me.grpDisplay.Controls.Add(Me.chkBFNotes)
        Me.grpDisplay.Controls.Add(Me.chkGeneralNotes)
        Me.grpDisplay.Controls.Add(Me.chkSoapNotes)
        Me.grpDisplay.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDisplay.Location = New System.Drawing.Point(8, 4)
        Me.grpDisplay.Name = "grpDisplay"
        Me.grpDisplay.Size = New System.Drawing.Size(656, 52)
        Me.grpDisplay.TabIndex = 0
        Me.grpDisplay.TabStop = False
        Me.grpDisplay.Text = "Display"
        '
        'chkSystemNotes
        '
        Me.chkSystemNotes.Checked = True
        Me.chkSystemNotes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSystemNotes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSystemNotes.Location = New System.Drawing.Point(367, 16)
        Me.chkSystemNotes.Name = "chkSystemNotes"
        Me.chkSystemNotes.Size = New System.Drawing.Size(104, 24)
        Me.chkSystemNotes.TabIndex = 3
        Me.chkSystemNotes.Text = "System Notes"
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefresh.Location = New System.Drawing.Point(540, 16)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btnRefresh.TabIndex = 4
        Me.btnRefresh.Text = "Refresh"
        '
        'chkBFNotes
        '
        Me.chkBFNotes.Checked = True
        Me.chkBFNotes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBFNotes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkBFNotes.Location = New System.Drawing.Point(266, 16)
        Me.chkBFNotes.Name = "chkBFNotes"
        Me.chkBFNotes.Size = New System.Drawing.Size(94, 24)
        Me.chkBFNotes.TabIndex = 2
        Me.chkBFNotes.Text = "BF Notes"
        '
        'chkGeneralNotes
        '
        Me.chkGeneralNotes.Checked = True
        Me.chkGeneralNotes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGeneralNotes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkGeneralNotes.Location = New System.Drawing.Point(151, 16)
        Me.chkGeneralNotes.Name = "chkGeneralNotes"
        Me.chkGeneralNotes.Size = New System.Drawing.Size(104, 24)
        Me.chkGeneralNotes.TabIndex = 1
        Me.chkGeneralNotes.Text = "General Notes"
        '
        'chkSoapNotes
        '
        Me.chkSoapNotes.Checked = True
        Me.chkSoapNotes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSoapNotes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSoapNotes.Location = New System.Drawing.Point(42, 16)
        Me.chkSoapNotes.Name = "chkSoapNotes"
        Me.chkSoapNotes.Size = New System.Drawing.Size(104, 24)
        Me.chkSoapNotes.TabIndex = 0
        Me.chkSoapNotes.Text = "SOAP Notes"
        '
        'grpNotesList
        '
        Me.grpNotesList.Controls.Add(Me.dgViewNotes)
        Me.grpNotesList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpNotesList.Location = New System.Drawing.Point(8, 60)
        Me.grpNotesList.Name = "grpNotesList"
        Me.grpNotesList.Size = New System.Drawing.Size(656, 184)
        Me.grpNotesList.TabIndex = 1
        Me.grpNotesList.TabStop = False
        Me.grpNotesList.Text = "Notes for Household Member"
        '
        'dgViewNotes
        '
        Me.dgViewNotes.AllowNavigation = False
        Me.dgViewNotes.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgViewNotes.CaptionVisible = False
        Me.dgViewNotes.DataMember = ""
        Me.dgViewNotes.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgViewNotes.Location = New System.Drawing.Point(4, 16)
        Me.dgViewNotes.Mode = SelectionMode.SingleSelect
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
        Me.grpNoteText.Location = New System.Drawing.Point(8, 248)
        Me.grpNoteText.Name = "grpNoteText"
        Me.grpNoteText.Size = New System.Drawing.Size(656, 160)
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
        Me.txtNoteText.Size = New System.Drawing.Size(648, 140)
        Me.txtNoteText.TabIndex = 0
        '
        'btnFullPageView
        '
        Me.btnFullPageView.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFullPageView.Location = New System.Drawing.Point(8, 420)
        Me.btnFullPageView.Name = "btnFullPageView"
        Me.btnFullPageView.Size = New System.Drawing.Size(118, 23)
        Me.btnFullPageView.TabIndex = 3
        Me.btnFullPageView.Text = "&Full Page View"
        '
        'btnCreateSOAPNote
        '
        Me.btnCreateSOAPNote.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCreateSOAPNote.Location = New System.Drawing.Point(132, 420)
        Me.btnCreateSOAPNote.Name = "btnCreateSOAPNote"
        Me.btnCreateSOAPNote.Size = New System.Drawing.Size(118, 23)
        Me.btnCreateSOAPNote.TabIndex = 4
        Me.btnCreateSOAPNote.Text = "Add &SOAP Note"
        '
        'btnCreateGeneralNote
        '
        Me.btnCreateGeneralNote.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCreateGeneralNote.Location = New System.Drawing.Point(256, 420)
        Me.btnCreateGeneralNote.Name = "btnCreateGeneralNote"
        Me.btnCreateGeneralNote.Size = New System.Drawing.Size(118, 23)
        Me.btnCreateGeneralNote.TabIndex = 5
        Me.btnCreateGeneralNote.Text = "Add &General Note"
        '
        'btnCreateBFNote
        '
        Me.btnCreateBFNote.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCreateBFNote.Location = New System.Drawing.Point(380, 420)
        Me.btnCreateBFNote.Name = "btnCreateBFNote"
        Me.btnCreateBFNote.Size = New System.Drawing.Size(118, 23)
        Me.btnCreateBFNote.TabIndex = 6
        Me.btnCreateBFNote.Text = "Add &BF Note"
        '
        'btnPrintNote
        '
        Me.btnPrintNote.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrintNote.Location = New System.Drawing.Point(504, 420)
        Me.btnPrintNote.Name = "btnPrintNote"
        Me.btnPrintNote.Size = New System.Drawing.Size(75, 23)
        Me.btnPrintNote.TabIndex = 7
        Me.btnPrintNote.Text = "&Print Note"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(588, 420)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        '
        'frmNotes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(670, 452)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrintNote)
        Me.Controls.Add(Me.btnCreateBFNote)
        Me.Controls.Add(Me.btnCreateGeneralNote)
        Me.Controls.Add(Me.btnCreateSOAPNote)
        Me.Controls.Add(Me.btnFullPageView)
        Me.Controls.Add(Me.grpNoteText)
        Me.Controls.Add(Me.grpNotesList)
        Me.Controls.Add(Me.grpDisplay)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\View_Notes_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNotes"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View Notes"
        Me.grpDisplay.ResumeLayout(False)
        Me.grpNotesList.ResumeLayout(False)
        CType(Me.dgViewNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNoteText.ResumeLayout(False)
        Me.grpNoteText.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chkSoapNotes As System.Windows.Forms.CheckBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents dgViewNotes As DataGrid
    Friend WithEvents btnFullPageView As System.Windows.Forms.Button
    Friend WithEvents btnCreateSOAPNote As System.Windows.Forms.Button
    Friend WithEvents btnCreateGeneralNote As System.Windows.Forms.Button
    Friend WithEvents btnCreateBFNote As System.Windows.Forms.Button
    Friend WithEvents btnPrintNote As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtNoteText As System.Windows.Forms.TextBox
    Friend WithEvents grpDisplay As GroupBox
    Friend WithEvents grpNotesList As GroupBox
    Friend WithEvents grpNoteText As GroupBox
    Friend WithEvents chkBFNotes As System.Windows.Forms.CheckBox
    Friend WithEvents chkGeneralNotes As System.Windows.Forms.CheckBox
    Friend WithEvents chkSystemNotes As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
