<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJournal
    Inherits DRALENIA.BPDS.Windows.Forms.Form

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

    Friend WithEvents txtJournalID As System.Windows.Forms.TextBox
    Friend WithEvents lblAccountingPeriod As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblJournalType As System.Windows.Forms.Label
    Friend WithEvents lblCreatedByValue As System.Windows.Forms.Label
    Friend WithEvents lblCreatedBy As System.Windows.Forms.Label
    Friend WithEvents grpValueType As System.Windows.Forms.GroupBox
    Friend WithEvents grpJournalDetails As System.Windows.Forms.GroupBox
    Friend WithEvents lblTotalDebitsValue As System.Windows.Forms.Label
    Friend WithEvents lblTotalDebits As System.Windows.Forms.Label
    Friend WithEvents lblTotalCreditsValue As System.Windows.Forms.Label
    Friend WithEvents lblTotalCredits As System.Windows.Forms.Label
    Friend WithEvents btnAddTrans As System.Windows.Forms.Button
    Friend WithEvents btnEditTrans As System.Windows.Forms.Button
    Friend WithEvents btnDeleteTrans As System.Windows.Forms.Button
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnDeleteEntry As System.Windows.Forms.Button
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents btnSuspend As System.Windows.Forms.Button
    Friend WithEvents btnPost As System.Windows.Forms.Button
    Friend WithEvents txtJournalDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblJournalDescription As System.Windows.Forms.Label
    Friend WithEvents lblJournalID As System.Windows.Forms.Label
    Friend WithEvents lblStatusValue As System.Windows.Forms.Label
    Friend WithEvents radForecast As System.Windows.Forms.RadioButton
    Friend WithEvents radBudget As System.Windows.Forms.RadioButton
    Friend WithEvents radActual As System.Windows.Forms.RadioButton
    Friend WithEvents lblValueType As System.Windows.Forms.Label
    Friend WithEvents cboAccountingPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents cboJournalType As System.Windows.Forms.ComboBox
    Friend WithEvents dgJournalEntries As WIC.Windows.Common.DataGrid
    Friend WithEvents ofdImportJournal As System.Windows.Forms.OpenFileDialog
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmJournal))
        Me.lblJournalID = New System.Windows.Forms.Label
        Me.txtJournalID = New System.Windows.Forms.TextBox
        Me.lblAccountingPeriod = New System.Windows.Forms.Label
        Me.lblStatusValue = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.cboAccountingPeriod = New System.Windows.Forms.ComboBox
        Me.cboJournalType = New System.Windows.Forms.ComboBox
        Me.lblJournalType = New System.Windows.Forms.Label
        Me.lblCreatedByValue = New System.Windows.Forms.Label
        Me.lblCreatedBy = New System.Windows.Forms.Label
        Me.grpValueType = New System.Windows.Forms.GroupBox
        Me.radForecast = New System.Windows.Forms.RadioButton
        Me.radBudget = New System.Windows.Forms.RadioButton
        Me.radActual = New System.Windows.Forms.RadioButton
        Me.lblValueType = New System.Windows.Forms.Label
        Me.grpJournalDetails = New System.Windows.Forms.GroupBox
        Me.dgJournalEntries = New WIC.Windows.Common.DataGrid
        Me.btnDetails = New System.Windows.Forms.Button
        Me.btnDeleteTrans = New System.Windows.Forms.Button
        Me.btnEditTrans = New System.Windows.Forms.Button
        Me.btnAddTrans = New System.Windows.Forms.Button
        Me.lblTotalCreditsValue = New System.Windows.Forms.Label
        Me.lblTotalCredits = New System.Windows.Forms.Label
        Me.lblTotalDebitsValue = New System.Windows.Forms.Label
        Me.lblTotalDebits = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnDeleteEntry = New System.Windows.Forms.Button
        Me.btnImport = New System.Windows.Forms.Button
        Me.btnSuspend = New System.Windows.Forms.Button
        Me.btnPost = New System.Windows.Forms.Button
        Me.txtJournalDescription = New System.Windows.Forms.TextBox
        Me.lblJournalDescription = New System.Windows.Forms.Label
        Me.ofdImportJournal = New System.Windows.Forms.OpenFileDialog
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpValueType.SuspendLayout()
        Me.grpJournalDetails.SuspendLayout()
        CType(Me.dgJournalEntries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblJournalID
        '
        Me.lblJournalID.AutoSize = True
        Me.lblJournalID.Location = New System.Drawing.Point(46, 14)
        Me.lblJournalID.Name = "lblJournalID"
        Me.lblJournalID.Size = New System.Drawing.Size(56, 16)
        Me.lblJournalID.TabIndex = 0
        Me.lblJournalID.Text = "Journal ID"
        Me.lblJournalID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtJournalID
        '
        Me.txtJournalID.BackColor = System.Drawing.SystemColors.Window
        Me.txtJournalID.Location = New System.Drawing.Point(108, 12)
        Me.txtJournalID.Name = "txtJournalID"
        Me.txtJournalID.ReadOnly = True
        Me.txtJournalID.Size = New System.Drawing.Size(104, 20)
        Me.txtJournalID.TabIndex = 1
        Me.txtJournalID.TabStop = False
        Me.txtJournalID.Text = ""
        '
        'lblAccountingPeriod
        '
        Me.lblAccountingPeriod.AutoSize = True
        Me.lblAccountingPeriod.Location = New System.Drawing.Point(6, 38)
        Me.lblAccountingPeriod.Name = "lblAccountingPeriod"
        Me.lblAccountingPeriod.Size = New System.Drawing.Size(96, 16)
        Me.lblAccountingPeriod.TabIndex = 4
        Me.lblAccountingPeriod.Text = "Accounting Period"
        Me.lblAccountingPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStatusValue
        '
        Me.lblStatusValue.AutoSize = True
        Me.lblStatusValue.BackColor = System.Drawing.SystemColors.Control
        Me.lblStatusValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatusValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStatusValue.Location = New System.Drawing.Point(452, 11)
        Me.lblStatusValue.Name = "lblStatusValue"
        Me.lblStatusValue.Size = New System.Drawing.Size(0, 16)
        Me.lblStatusValue.TabIndex = 3
        Me.lblStatusValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(409, 10)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(36, 16)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAccountingPeriod
        '
        Me.cboAccountingPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccountingPeriod.Location = New System.Drawing.Point(108, 36)
        Me.cboAccountingPeriod.Name = "cboAccountingPeriod"
        Me.cboAccountingPeriod.Size = New System.Drawing.Size(104, 21)
        Me.cboAccountingPeriod.TabIndex = 5
        Me.cboAccountingPeriod.Tag = "Accounting Period"
        '
        'cboJournalType
        '
        Me.cboJournalType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJournalType.Location = New System.Drawing.Point(108, 60)
        Me.cboJournalType.Name = "cboJournalType"
        Me.cboJournalType.Size = New System.Drawing.Size(216, 21)
        Me.cboJournalType.TabIndex = 9
        Me.cboJournalType.Tag = "Journal Type"
        '
        'lblJournalType
        '
        Me.lblJournalType.AutoSize = True
        Me.lblJournalType.Location = New System.Drawing.Point(32, 62)
        Me.lblJournalType.Name = "lblJournalType"
        Me.lblJournalType.Size = New System.Drawing.Size(70, 16)
        Me.lblJournalType.TabIndex = 8
        Me.lblJournalType.Text = "Journal Type"
        Me.lblJournalType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCreatedByValue
        '
        Me.lblCreatedByValue.AutoSize = True
        Me.lblCreatedByValue.BackColor = System.Drawing.SystemColors.Control
        Me.lblCreatedByValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCreatedByValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCreatedByValue.Location = New System.Drawing.Point(452, 30)
        Me.lblCreatedByValue.Name = "lblCreatedByValue"
        Me.lblCreatedByValue.Size = New System.Drawing.Size(0, 16)
        Me.lblCreatedByValue.TabIndex = 7
        Me.lblCreatedByValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCreatedBy
        '
        Me.lblCreatedBy.AutoSize = True
        Me.lblCreatedBy.Location = New System.Drawing.Point(384, 29)
        Me.lblCreatedBy.Name = "lblCreatedBy"
        Me.lblCreatedBy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCreatedBy.Size = New System.Drawing.Size(61, 16)
        Me.lblCreatedBy.TabIndex = 6
        Me.lblCreatedBy.Text = "Created By"
        Me.lblCreatedBy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpValueType
        '
        Me.grpValueType.Controls.Add(Me.radForecast)
        Me.grpValueType.Controls.Add(Me.radBudget)
        Me.grpValueType.Controls.Add(Me.radActual)
        Me.grpValueType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpValueType.Location = New System.Drawing.Point(452, 48)
        Me.grpValueType.Name = "grpValueType"
        Me.grpValueType.Size = New System.Drawing.Size(284, 32)
        Me.grpValueType.TabIndex = 11
        Me.grpValueType.TabStop = False
        Me.grpValueType.Tag = "Value Type"
        '
        'radForecast
        '
        Me.radForecast.Location = New System.Drawing.Point(200, 11)
        Me.radForecast.Name = "radForecast"
        Me.radForecast.Size = New System.Drawing.Size(72, 16)
        Me.radForecast.TabIndex = 14
        Me.radForecast.Text = "Forecast"
        '
        'radBudget
        '
        Me.radBudget.Location = New System.Drawing.Point(104, 11)
        Me.radBudget.Name = "radBudget"
        Me.radBudget.Size = New System.Drawing.Size(64, 16)
        Me.radBudget.TabIndex = 13
        Me.radBudget.Text = "Budget"
        '
        'radActual
        '
        Me.radActual.Checked = True
        Me.radActual.Location = New System.Drawing.Point(8, 11)
        Me.radActual.Name = "radActual"
        Me.radActual.Size = New System.Drawing.Size(56, 16)
        Me.radActual.TabIndex = 12
        Me.radActual.TabStop = True
        Me.radActual.Text = "Actual"
        '
        'lblValueType
        '
        Me.lblValueType.Location = New System.Drawing.Point(384, 56)
        Me.lblValueType.Name = "lblValueType"
        Me.lblValueType.Size = New System.Drawing.Size(61, 20)
        Me.lblValueType.TabIndex = 10
        Me.lblValueType.Text = "Value Type"
        Me.lblValueType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpJournalDetails
        '
        Me.grpJournalDetails.Controls.Add(Me.dgJournalEntries)
        Me.grpJournalDetails.Controls.Add(Me.btnDetails)
        Me.grpJournalDetails.Controls.Add(Me.btnDeleteTrans)
        Me.grpJournalDetails.Controls.Add(Me.btnEditTrans)
        Me.grpJournalDetails.Controls.Add(Me.btnAddTrans)
        Me.grpJournalDetails.Controls.Add(Me.lblTotalCreditsValue)
        Me.grpJournalDetails.Controls.Add(Me.lblTotalCredits)
        Me.grpJournalDetails.Controls.Add(Me.lblTotalDebitsValue)
        Me.grpJournalDetails.Controls.Add(Me.lblTotalDebits)
        Me.grpJournalDetails.Location = New System.Drawing.Point(8, 140)
        Me.grpJournalDetails.Name = "grpJournalDetails"
        Me.grpJournalDetails.Size = New System.Drawing.Size(728, 292)
        Me.grpJournalDetails.TabIndex = 17
        Me.grpJournalDetails.TabStop = False
        '
        'dgJournalEntries
        '
        Me.dgJournalEntries.AllowNavigation = False
        Me.dgJournalEntries.AllowSorting = False
        Me.dgJournalEntries.BackgroundColor = System.Drawing.Color.White
        Me.dgJournalEntries.CaptionVisible = False
        Me.dgJournalEntries.DataMember = ""
        Me.dgJournalEntries.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgJournalEntries.Location = New System.Drawing.Point(8, 13)
        Me.dgJournalEntries.Mode = WIC.Windows.Common.SelectionMode.FullRowSelect
        Me.dgJournalEntries.Name = "dgJournalEntries"
        Me.dgJournalEntries.ReadOnly = True
        Me.dgJournalEntries.RowHeadersVisible = False
        Me.dgJournalEntries.Size = New System.Drawing.Size(710, 239)
        Me.dgJournalEntries.TabIndex = 18
        Me.dgJournalEntries.Tag = "Journal Entries"
        '
        'btnDetails
        '
        Me.btnDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDetails.Location = New System.Drawing.Point(648, 260)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.TabIndex = 26
        Me.btnDetails.Text = "De&tails"
        '
        'btnDeleteTrans
        '
        Me.btnDeleteTrans.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteTrans.Location = New System.Drawing.Point(568, 260)
        Me.btnDeleteTrans.Name = "btnDeleteTrans"
        Me.btnDeleteTrans.TabIndex = 25
        Me.btnDeleteTrans.Text = "&Delete Trans"
        '
        'btnEditTrans
        '
        Me.btnEditTrans.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditTrans.Location = New System.Drawing.Point(488, 260)
        Me.btnEditTrans.Name = "btnEditTrans"
        Me.btnEditTrans.TabIndex = 24
        Me.btnEditTrans.Text = "&Edit Trans"
        '
        'btnAddTrans
        '
        Me.btnAddTrans.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddTrans.Location = New System.Drawing.Point(408, 260)
        Me.btnAddTrans.Name = "btnAddTrans"
        Me.btnAddTrans.TabIndex = 23
        Me.btnAddTrans.Text = "&Add Trans"
        '
        'lblTotalCreditsValue
        '
        Me.lblTotalCreditsValue.AutoSize = True
        Me.lblTotalCreditsValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTotalCreditsValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTotalCreditsValue.Location = New System.Drawing.Point(248, 263)
        Me.lblTotalCreditsValue.Name = "lblTotalCreditsValue"
        Me.lblTotalCreditsValue.Size = New System.Drawing.Size(0, 16)
        Me.lblTotalCreditsValue.TabIndex = 22
        Me.lblTotalCreditsValue.Tag = ""
        Me.lblTotalCreditsValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalCredits
        '
        Me.lblTotalCredits.AutoSize = True
        Me.lblTotalCredits.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTotalCredits.Location = New System.Drawing.Point(175, 263)
        Me.lblTotalCredits.Name = "lblTotalCredits"
        Me.lblTotalCredits.Size = New System.Drawing.Size(68, 16)
        Me.lblTotalCredits.TabIndex = 21
        Me.lblTotalCredits.Text = "Total Credits"
        Me.lblTotalCredits.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalDebitsValue
        '
        Me.lblTotalDebitsValue.AutoSize = True
        Me.lblTotalDebitsValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTotalDebitsValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTotalDebitsValue.Location = New System.Drawing.Point(80, 263)
        Me.lblTotalDebitsValue.Name = "lblTotalDebitsValue"
        Me.lblTotalDebitsValue.Size = New System.Drawing.Size(0, 16)
        Me.lblTotalDebitsValue.TabIndex = 20
        Me.lblTotalDebitsValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalDebits
        '
        Me.lblTotalDebits.AutoSize = True
        Me.lblTotalDebits.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTotalDebits.Location = New System.Drawing.Point(8, 263)
        Me.lblTotalDebits.Name = "lblTotalDebits"
        Me.lblTotalDebits.Size = New System.Drawing.Size(65, 16)
        Me.lblTotalDebits.TabIndex = 19
        Me.lblTotalDebits.Text = "Total Debits"
        Me.lblTotalDebits.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(660, 446)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 31
        Me.btnCancel.Text = "Cancel"
        '
        'btnDeleteEntry
        '
        Me.btnDeleteEntry.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteEntry.Location = New System.Drawing.Point(580, 446)
        Me.btnDeleteEntry.Name = "btnDeleteEntry"
        Me.btnDeleteEntry.TabIndex = 30
        Me.btnDeleteEntry.Text = "De&lete Entry"
        '
        'btnImport
        '
        Me.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnImport.Location = New System.Drawing.Point(500, 446)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.TabIndex = 29
        Me.btnImport.Text = "&Import"
        '
        'btnSuspend
        '
        Me.btnSuspend.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSuspend.Location = New System.Drawing.Point(420, 446)
        Me.btnSuspend.Name = "btnSuspend"
        Me.btnSuspend.TabIndex = 28
        Me.btnSuspend.Text = "&Suspend"
        '
        'btnPost
        '
        Me.btnPost.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPost.Location = New System.Drawing.Point(340, 446)
        Me.btnPost.Name = "btnPost"
        Me.btnPost.TabIndex = 27
        Me.btnPost.Text = "&Post"
        '
        'txtJournalDescription
        '
        Me.txtJournalDescription.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtJournalDescription.Location = New System.Drawing.Point(108, 84)
        Me.txtJournalDescription.Multiline = True
        Me.txtJournalDescription.Name = "txtJournalDescription"
        Me.txtJournalDescription.Size = New System.Drawing.Size(628, 48)
        Me.txtJournalDescription.TabIndex = 16
        Me.txtJournalDescription.Tag = "Journal Description"
        Me.txtJournalDescription.Text = ""
        '
        'lblJournalDescription
        '
        Me.lblJournalDescription.AutoSize = True
        Me.lblJournalDescription.Location = New System.Drawing.Point(1, 100)
        Me.lblJournalDescription.Name = "lblJournalDescription"
        Me.lblJournalDescription.Size = New System.Drawing.Size(101, 16)
        Me.lblJournalDescription.TabIndex = 15
        Me.lblJournalDescription.Text = "Journal Description"
        Me.lblJournalDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmJournal
        '
        Me.AcceptButton = Me.btnSuspend
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(744, 481)
        Me.Controls.Add(Me.txtJournalDescription)
        Me.Controls.Add(Me.lblJournalDescription)
        Me.Controls.Add(Me.lblCreatedBy)
        Me.Controls.Add(Me.lblJournalType)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblAccountingPeriod)
        Me.Controls.Add(Me.txtJournalID)
        Me.Controls.Add(Me.lblJournalID)
        Me.Controls.Add(Me.lblCreatedByValue)
        Me.Controls.Add(Me.lblStatusValue)
        Me.Controls.Add(Me.btnPost)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnDeleteEntry)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.btnSuspend)
        Me.Controls.Add(Me.grpJournalDetails)
        Me.Controls.Add(Me.lblValueType)
        Me.Controls.Add(Me.grpValueType)
        Me.Controls.Add(Me.cboJournalType)
        Me.Controls.Add(Me.cboAccountingPeriod)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Journal_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmJournal"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Journal"
        Me.grpValueType.ResumeLayout(False)
        Me.grpJournalDetails.ResumeLayout(False)
        CType(Me.dgJournalEntries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
