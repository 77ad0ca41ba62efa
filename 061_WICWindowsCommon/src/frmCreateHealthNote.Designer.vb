<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateHealthNote
    Inherits DRALENIA.BPDS.Windows.Forms.Form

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

    Friend WithEvents txtNoteText As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents grpSoapNote As GroupBox
    Friend WithEvents chkProtected As System.Windows.Forms.CheckBox
    Friend WithEvents lblApplicationArea As System.Windows.Forms.Label
    Friend WithEvents lblApplicationName As System.Windows.Forms.Label
    Friend WithEvents cboSubject As System.Windows.Forms.ComboBox
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents lblParticipants As System.Windows.Forms.Label
    Friend WithEvents dgParticipants As EditableDataGridView
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreateHealthNote))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpSoapNote = New GroupBox(Me.components)
        Me.txtNoteText = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.chkProtected = New System.Windows.Forms.CheckBox()
        Me.lblApplicationArea = New System.Windows.Forms.Label()
        Me.lblApplicationName = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.cboSubject = New System.Windows.Forms.ComboBox()
        Me.lblSubject = New System.Windows.Forms.Label()
        Me.lblParticipants = New System.Windows.Forms.Label()
        Me.dgParticipants = New EditableDataGridView()
        Me.grpSoapNote.SuspendLayout()
        CType(Me.dgParticipants, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(524, 456)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'grpSoapNote
        '
        Me.grpSoapNote.Controls.Add(Me.txtNoteText)
        Me.grpSoapNote.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSoapNote.Location = New System.Drawing.Point(8, 44)
        Me.grpSoapNote.Name = "grpSoapNote"
        Me.grpSoapNote.Size = New System.Drawing.Size(592, 219)
        Me.grpSoapNote.TabIndex = 0
        Me.grpSoapNote.TabStop = False
        Me.grpSoapNote.Text = "Note Text"
        '
        'txtNoteText
        '
        Me.txtNoteText.AcceptsReturn = True
        Me.txtNoteText.AcceptsTab = True
        Me.txtNoteText.BackColor = System.Drawing.SystemColors.Window
        Me.txtNoteText.Location = New System.Drawing.Point(4, 16)
        Me.txtNoteText.Multiline = True
        Me.txtNoteText.Name = "txtNoteText"
        Me.txtNoteText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNoteText.Size = New System.Drawing.Size(584, 199)
        Me.txtNoteText.TabIndex = 0
        Me.txtNoteText.Tag = "NoteText"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(444, 456)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'chkProtected
        '
        Me.chkProtected.Location = New System.Drawing.Point(352, 456)
        Me.chkProtected.Name = "chkProtected"
        Me.chkProtected.Size = New System.Drawing.Size(72, 24)
        Me.chkProtected.TabIndex = 1
        Me.chkProtected.Text = "Protected"
        '
        'lblApplicationArea
        '
        Me.lblApplicationArea.Location = New System.Drawing.Point(16, 448)
        Me.lblApplicationArea.Name = "lblApplicationArea"
        Me.lblApplicationArea.Size = New System.Drawing.Size(88, 36)
        Me.lblApplicationArea.TabIndex = 0
        Me.lblApplicationArea.Text = "Application Area"
        Me.lblApplicationArea.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblApplicationName
        '
        Me.lblApplicationName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblApplicationName.Location = New System.Drawing.Point(108, 448)
        Me.lblApplicationName.Name = "lblApplicationName"
        Me.lblApplicationName.Size = New System.Drawing.Size(220, 36)
        Me.lblApplicationName.TabIndex = 0
        Me.lblApplicationName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboSubject
        '
        Me.cboSubject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject.FormattingEnabled = True
        Me.cboSubject.Location = New System.Drawing.Point(58, 12)
        Me.cboSubject.Name = "cboSubject"
        Me.cboSubject.Size = New System.Drawing.Size(380, 21)
        Me.cboSubject.TabIndex = 4
        Me.cboSubject.Tag = "NoteSubject"
        '
        'lblSubject
        '
        Me.lblSubject.AutoSize = True
        Me.lblSubject.Location = New System.Drawing.Point(9, 15)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(43, 13)
        Me.lblSubject.TabIndex = 5
        Me.lblSubject.Text = "Subject"
        Me.lblSubject.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblParticipants
        '
        Me.lblParticipants.AutoSize = True
        Me.lblParticipants.Location = New System.Drawing.Point(16, 266)
        Me.lblParticipants.Name = "lblParticipants"
        Me.lblParticipants.Size = New System.Drawing.Size(62, 13)
        Me.lblParticipants.TabIndex = 6
        Me.lblParticipants.Text = "Participants"
        Me.lblParticipants.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgParticipants
        '
        Me.dgParticipants.AllowUserToResizeColumns = True
        Me.dgParticipants.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.dgParticipants.BackgroundColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgParticipants.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgParticipants.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgParticipants.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgParticipants.EditColor = System.Drawing.SystemColors.Window
        Me.dgParticipants.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.dgParticipants.Location = New System.Drawing.Point(19, 282)
        Me.dgParticipants.Name = "dgParticipants"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgParticipants.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgParticipants.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgParticipants.Size = New System.Drawing.Size(564, 148)
        Me.dgParticipants.TabIndex = 7
        Me.dgParticipants.Tag = "Participants"
        '
        'frmCreateHealthNote
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(608, 488)
        Me.Controls.Add(Me.dgParticipants)
        Me.Controls.Add(Me.lblParticipants)
        Me.Controls.Add(Me.lblSubject)
        Me.Controls.Add(Me.cboSubject)
        Me.Controls.Add(Me.lblApplicationName)
        Me.Controls.Add(Me.lblApplicationArea)
        Me.Controls.Add(Me.chkProtected)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpSoapNote)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCreateHealthNote"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add SOAP Note"
        Me.grpSoapNote.ResumeLayout(False)
        Me.grpSoapNote.PerformLayout()
        CType(Me.dgParticipants, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
