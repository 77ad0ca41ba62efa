<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJournalTransaction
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

    Friend WithEvents grpJournal As System.Windows.Forms.GroupBox
    Friend WithEvents lblJournalID As System.Windows.Forms.Label
    Friend WithEvents lblJournalIDValue As System.Windows.Forms.Label
    Friend WithEvents lblAccountingPeriodValue As System.Windows.Forms.Label
    Friend WithEvents lblAcountingPeriod As System.Windows.Forms.Label
    Friend WithEvents lblJournalTypeValue As System.Windows.Forms.Label
    Friend WithEvents lblJournalType As System.Windows.Forms.Label
    Friend WithEvents lblValueTypeValue As System.Windows.Forms.Label
    Friend WithEvents lblValueType As System.Windows.Forms.Label
    Friend WithEvents lblJournalDescription As System.Windows.Forms.Label
    Friend WithEvents lblStatusValue As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblCreatedByValue As System.Windows.Forms.Label
    Friend WithEvents lblCreatedBy As System.Windows.Forms.Label
    Friend WithEvents lblJournalSequenceValue As System.Windows.Forms.Label
    Friend WithEvents lblJournalSequence As System.Windows.Forms.Label
    Friend WithEvents lblTransactionDate As System.Windows.Forms.Label
    Friend WithEvents lblFund As System.Windows.Forms.Label
    Friend WithEvents lblFinancialAccount As System.Windows.Forms.Label
    Friend WithEvents lblNaturalAccount As System.Windows.Forms.Label
    Friend WithEvents lblAgency As System.Windows.Forms.Label
    Friend WithEvents lblDebit As System.Windows.Forms.Label
    Friend WithEvents lblCredit As System.Windows.Forms.Label
    Friend WithEvents txtTransactionDesc As System.Windows.Forms.TextBox
    Friend WithEvents chkPostPeriod As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblJournalDescriptionValue As System.Windows.Forms.Label
    Friend WithEvents cboFund As System.Windows.Forms.ComboBox
    Friend WithEvents cboFinancialAccount As System.Windows.Forms.ComboBox
    Friend WithEvents cboNaturalAccount As System.Windows.Forms.ComboBox
    Friend WithEvents cboAgency As System.Windows.Forms.ComboBox
    Friend WithEvents lblTransactionDescription As System.Windows.Forms.Label
    Friend WithEvents uccTransactionDate As WIC.Windows.Common.HaloSafe.UltraCalendarCombo
    Friend WithEvents uneDebit As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents uneCredit As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmJournalTransaction))
        Me.grpJournal = New System.Windows.Forms.GroupBox
        Me.lblCreatedByValue = New System.Windows.Forms.Label
        Me.lblCreatedBy = New System.Windows.Forms.Label
        Me.lblStatusValue = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblJournalDescriptionValue = New System.Windows.Forms.Label
        Me.lblJournalDescription = New System.Windows.Forms.Label
        Me.lblValueTypeValue = New System.Windows.Forms.Label
        Me.lblValueType = New System.Windows.Forms.Label
        Me.lblJournalTypeValue = New System.Windows.Forms.Label
        Me.lblJournalType = New System.Windows.Forms.Label
        Me.lblAccountingPeriodValue = New System.Windows.Forms.Label
        Me.lblAcountingPeriod = New System.Windows.Forms.Label
        Me.lblJournalIDValue = New System.Windows.Forms.Label
        Me.lblJournalID = New System.Windows.Forms.Label
        Me.lblJournalSequenceValue = New System.Windows.Forms.Label
        Me.lblJournalSequence = New System.Windows.Forms.Label
        Me.lblTransactionDate = New System.Windows.Forms.Label
        Me.lblFund = New System.Windows.Forms.Label
        Me.cboFund = New System.Windows.Forms.ComboBox
        Me.cboFinancialAccount = New System.Windows.Forms.ComboBox
        Me.lblFinancialAccount = New System.Windows.Forms.Label
        Me.cboNaturalAccount = New System.Windows.Forms.ComboBox
        Me.lblNaturalAccount = New System.Windows.Forms.Label
        Me.cboAgency = New System.Windows.Forms.ComboBox
        Me.lblAgency = New System.Windows.Forms.Label
        Me.lblDebit = New System.Windows.Forms.Label
        Me.lblCredit = New System.Windows.Forms.Label
        Me.txtTransactionDesc = New System.Windows.Forms.TextBox
        Me.lblTransactionDescription = New System.Windows.Forms.Label
        Me.chkPostPeriod = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.uccTransactionDate = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo
        Me.uneDebit = New WIC.Windows.Common.UltraNumericEditorControl
        Me.uneCredit = New WIC.Windows.Common.UltraNumericEditorControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpJournal.SuspendLayout()
        CType(Me.uccTransactionDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDebit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpJournal
        '
        Me.grpJournal.Controls.Add(Me.lblCreatedByValue)
        Me.grpJournal.Controls.Add(Me.lblCreatedBy)
        Me.grpJournal.Controls.Add(Me.lblStatusValue)
        Me.grpJournal.Controls.Add(Me.lblStatus)
        Me.grpJournal.Controls.Add(Me.lblJournalDescriptionValue)
        Me.grpJournal.Controls.Add(Me.lblJournalDescription)
        Me.grpJournal.Controls.Add(Me.lblValueTypeValue)
        Me.grpJournal.Controls.Add(Me.lblValueType)
        Me.grpJournal.Controls.Add(Me.lblJournalTypeValue)
        Me.grpJournal.Controls.Add(Me.lblJournalType)
        Me.grpJournal.Controls.Add(Me.lblAccountingPeriodValue)
        Me.grpJournal.Controls.Add(Me.lblAcountingPeriod)
        Me.grpJournal.Controls.Add(Me.lblJournalIDValue)
        Me.grpJournal.Controls.Add(Me.lblJournalID)
        Me.grpJournal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpJournal.Location = New System.Drawing.Point(8, 8)
        Me.grpJournal.Name = "grpJournal"
        Me.grpJournal.Size = New System.Drawing.Size(656, 128)
        Me.grpJournal.TabIndex = 0
        Me.grpJournal.TabStop = False
        Me.grpJournal.Text = "Journal"
        '
        'lblCreatedByValue
        '
        Me.lblCreatedByValue.AutoSize = True
        Me.lblCreatedByValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCreatedByValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCreatedByValue.Location = New System.Drawing.Point(504, 44)
        Me.lblCreatedByValue.Name = "lblCreatedByValue"
        Me.lblCreatedByValue.Size = New System.Drawing.Size(66, 16)
        Me.lblCreatedByValue.TabIndex = 8
        Me.lblCreatedByValue.Text = "DEMO USER"
        '
        'lblCreatedBy
        '
        Me.lblCreatedBy.AutoSize = True
        Me.lblCreatedBy.Location = New System.Drawing.Point(434, 44)
        Me.lblCreatedBy.Name = "lblCreatedBy"
        Me.lblCreatedBy.Size = New System.Drawing.Size(64, 16)
        Me.lblCreatedBy.TabIndex = 7
        Me.lblCreatedBy.Text = "Created By:"
        Me.lblCreatedBy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStatusValue
        '
        Me.lblStatusValue.AutoSize = True
        Me.lblStatusValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatusValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStatusValue.Location = New System.Drawing.Point(504, 24)
        Me.lblStatusValue.Name = "lblStatusValue"
        Me.lblStatusValue.Size = New System.Drawing.Size(61, 16)
        Me.lblStatusValue.TabIndex = 4
        Me.lblStatusValue.Text = "Suspended"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(456, 24)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(39, 16)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.Text = "Status:"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblJournalDescriptionValue
        '
        Me.lblJournalDescriptionValue.AutoSize = True
        Me.lblJournalDescriptionValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblJournalDescriptionValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblJournalDescriptionValue.Location = New System.Drawing.Point(128, 106)
        Me.lblJournalDescriptionValue.Name = "lblJournalDescriptionValue"
        Me.lblJournalDescriptionValue.Size = New System.Drawing.Size(195, 16)
        Me.lblJournalDescriptionValue.TabIndex = 14
        Me.lblJournalDescriptionValue.Text = "2001 December Actual Food Expense"
        '
        'lblJournalDescription
        '
        Me.lblJournalDescription.AutoSize = True
        Me.lblJournalDescription.Location = New System.Drawing.Point(23, 106)
        Me.lblJournalDescription.Name = "lblJournalDescription"
        Me.lblJournalDescription.Size = New System.Drawing.Size(104, 16)
        Me.lblJournalDescription.TabIndex = 13
        Me.lblJournalDescription.Text = "Journal Description:"
        Me.lblJournalDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValueTypeValue
        '
        Me.lblValueTypeValue.AutoSize = True
        Me.lblValueTypeValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblValueTypeValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblValueTypeValue.Location = New System.Drawing.Point(128, 84)
        Me.lblValueTypeValue.Name = "lblValueTypeValue"
        Me.lblValueTypeValue.Size = New System.Drawing.Size(36, 16)
        Me.lblValueTypeValue.TabIndex = 12
        Me.lblValueTypeValue.Text = "Actual"
        '
        'lblValueType
        '
        Me.lblValueType.AutoSize = True
        Me.lblValueType.Location = New System.Drawing.Point(59, 84)
        Me.lblValueType.Name = "lblValueType"
        Me.lblValueType.Size = New System.Drawing.Size(65, 16)
        Me.lblValueType.TabIndex = 11
        Me.lblValueType.Text = "Value Type:"
        Me.lblValueType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblJournalTypeValue
        '
        Me.lblJournalTypeValue.AutoSize = True
        Me.lblJournalTypeValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblJournalTypeValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblJournalTypeValue.Location = New System.Drawing.Point(128, 64)
        Me.lblJournalTypeValue.Name = "lblJournalTypeValue"
        Me.lblJournalTypeValue.Size = New System.Drawing.Size(85, 16)
        Me.lblJournalTypeValue.TabIndex = 10
        Me.lblJournalTypeValue.Text = "General Journal"
        '
        'lblJournalType
        '
        Me.lblJournalType.AutoSize = True
        Me.lblJournalType.Location = New System.Drawing.Point(52, 64)
        Me.lblJournalType.Name = "lblJournalType"
        Me.lblJournalType.Size = New System.Drawing.Size(73, 16)
        Me.lblJournalType.TabIndex = 9
        Me.lblJournalType.Text = "Journal Type:"
        Me.lblJournalType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAccountingPeriodValue
        '
        Me.lblAccountingPeriodValue.AutoSize = True
        Me.lblAccountingPeriodValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccountingPeriodValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAccountingPeriodValue.Location = New System.Drawing.Point(128, 44)
        Me.lblAccountingPeriodValue.Name = "lblAccountingPeriodValue"
        Me.lblAccountingPeriodValue.Size = New System.Drawing.Size(45, 16)
        Me.lblAccountingPeriodValue.TabIndex = 6
        Me.lblAccountingPeriodValue.Text = "12/2001"
        '
        'lblAcountingPeriod
        '
        Me.lblAcountingPeriod.AutoSize = True
        Me.lblAcountingPeriod.Location = New System.Drawing.Point(27, 44)
        Me.lblAcountingPeriod.Name = "lblAcountingPeriod"
        Me.lblAcountingPeriod.Size = New System.Drawing.Size(99, 16)
        Me.lblAcountingPeriod.TabIndex = 5
        Me.lblAcountingPeriod.Text = "Accounting Period:"
        Me.lblAcountingPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblJournalIDValue
        '
        Me.lblJournalIDValue.AutoSize = True
        Me.lblJournalIDValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblJournalIDValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblJournalIDValue.Location = New System.Drawing.Point(128, 24)
        Me.lblJournalIDValue.Name = "lblJournalIDValue"
        Me.lblJournalIDValue.Size = New System.Drawing.Size(42, 16)
        Me.lblJournalIDValue.TabIndex = 2
        Me.lblJournalIDValue.Text = "144339"
        '
        'lblJournalID
        '
        Me.lblJournalID.AutoSize = True
        Me.lblJournalID.Location = New System.Drawing.Point(67, 24)
        Me.lblJournalID.Name = "lblJournalID"
        Me.lblJournalID.Size = New System.Drawing.Size(59, 16)
        Me.lblJournalID.TabIndex = 1
        Me.lblJournalID.Text = "Journal ID:"
        Me.lblJournalID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblJournalSequenceValue
        '
        Me.lblJournalSequenceValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblJournalSequenceValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblJournalSequenceValue.Location = New System.Drawing.Point(136, 144)
        Me.lblJournalSequenceValue.Name = "lblJournalSequenceValue"
        Me.lblJournalSequenceValue.Size = New System.Drawing.Size(84, 16)
        Me.lblJournalSequenceValue.TabIndex = 16
        '
        'lblJournalSequence
        '
        Me.lblJournalSequence.AutoSize = True
        Me.lblJournalSequence.Location = New System.Drawing.Point(36, 144)
        Me.lblJournalSequence.Name = "lblJournalSequence"
        Me.lblJournalSequence.Size = New System.Drawing.Size(95, 16)
        Me.lblJournalSequence.TabIndex = 15
        Me.lblJournalSequence.Text = "Journal Sequence"
        Me.lblJournalSequence.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTransactionDate
        '
        Me.lblTransactionDate.AutoSize = True
        Me.lblTransactionDate.Location = New System.Drawing.Point(40, 168)
        Me.lblTransactionDate.Name = "lblTransactionDate"
        Me.lblTransactionDate.Size = New System.Drawing.Size(90, 16)
        Me.lblTransactionDate.TabIndex = 17
        Me.lblTransactionDate.Text = "Transaction Date"
        Me.lblTransactionDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFund
        '
        Me.lblFund.AutoSize = True
        Me.lblFund.Location = New System.Drawing.Point(97, 192)
        Me.lblFund.Name = "lblFund"
        Me.lblFund.Size = New System.Drawing.Size(30, 16)
        Me.lblFund.TabIndex = 19
        Me.lblFund.Text = "Fund"
        Me.lblFund.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFund
        '
        Me.cboFund.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFund.Location = New System.Drawing.Point(136, 188)
        Me.cboFund.Name = "cboFund"
        Me.cboFund.Size = New System.Drawing.Size(520, 21)
        Me.cboFund.TabIndex = 20
        Me.cboFund.Tag = "Fund"
        '
        'cboFinancialAccount
        '
        Me.cboFinancialAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFinancialAccount.Location = New System.Drawing.Point(136, 213)
        Me.cboFinancialAccount.Name = "cboFinancialAccount"
        Me.cboFinancialAccount.Size = New System.Drawing.Size(520, 21)
        Me.cboFinancialAccount.TabIndex = 22
        Me.cboFinancialAccount.Tag = "Financial Account"
        '
        'lblFinancialAccount
        '
        Me.lblFinancialAccount.AutoSize = True
        Me.lblFinancialAccount.Location = New System.Drawing.Point(36, 216)
        Me.lblFinancialAccount.Name = "lblFinancialAccount"
        Me.lblFinancialAccount.Size = New System.Drawing.Size(94, 16)
        Me.lblFinancialAccount.TabIndex = 21
        Me.lblFinancialAccount.Text = "Financial Account"
        Me.lblFinancialAccount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboNaturalAccount
        '
        Me.cboNaturalAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNaturalAccount.Location = New System.Drawing.Point(136, 238)
        Me.cboNaturalAccount.Name = "cboNaturalAccount"
        Me.cboNaturalAccount.Size = New System.Drawing.Size(520, 21)
        Me.cboNaturalAccount.TabIndex = 24
        Me.cboNaturalAccount.Tag = "Natural Account"
        '
        'lblNaturalAccount
        '
        Me.lblNaturalAccount.AutoSize = True
        Me.lblNaturalAccount.Location = New System.Drawing.Point(44, 240)
        Me.lblNaturalAccount.Name = "lblNaturalAccount"
        Me.lblNaturalAccount.Size = New System.Drawing.Size(85, 16)
        Me.lblNaturalAccount.TabIndex = 23
        Me.lblNaturalAccount.Text = "Natural Account"
        Me.lblNaturalAccount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.Location = New System.Drawing.Point(136, 264)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(520, 21)
        Me.cboAgency.TabIndex = 26
        Me.cboAgency.Tag = "Agency"
        '
        'lblAgency
        '
        Me.lblAgency.AutoSize = True
        Me.lblAgency.Location = New System.Drawing.Point(84, 264)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(42, 16)
        Me.lblAgency.TabIndex = 25
        Me.lblAgency.Text = "Agency"
        Me.lblAgency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDebit
        '
        Me.lblDebit.AutoSize = True
        Me.lblDebit.Location = New System.Drawing.Point(94, 290)
        Me.lblDebit.Name = "lblDebit"
        Me.lblDebit.Size = New System.Drawing.Size(31, 16)
        Me.lblDebit.TabIndex = 27
        Me.lblDebit.Text = "Debit"
        Me.lblDebit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCredit
        '
        Me.lblCredit.AutoSize = True
        Me.lblCredit.Location = New System.Drawing.Point(93, 314)
        Me.lblCredit.Name = "lblCredit"
        Me.lblCredit.Size = New System.Drawing.Size(34, 16)
        Me.lblCredit.TabIndex = 29
        Me.lblCredit.Text = "Credit"
        Me.lblCredit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTransactionDesc
        '
        Me.txtTransactionDesc.Location = New System.Drawing.Point(135, 336)
        Me.txtTransactionDesc.Name = "txtTransactionDesc"
        Me.txtTransactionDesc.Size = New System.Drawing.Size(517, 20)
        Me.txtTransactionDesc.TabIndex = 32
        Me.txtTransactionDesc.Tag = "Transaction Description"
        Me.txtTransactionDesc.Text = ""
        '
        'lblTransactionDescription
        '
        Me.lblTransactionDescription.AutoSize = True
        Me.lblTransactionDescription.Location = New System.Drawing.Point(8, 336)
        Me.lblTransactionDescription.Name = "lblTransactionDescription"
        Me.lblTransactionDescription.Size = New System.Drawing.Size(123, 16)
        Me.lblTransactionDescription.TabIndex = 31
        Me.lblTransactionDescription.Text = "Transaction Description"
        Me.lblTransactionDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkPostPeriod
        '
        Me.chkPostPeriod.Enabled = False
        Me.chkPostPeriod.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPostPeriod.Location = New System.Drawing.Point(136, 364)
        Me.chkPostPeriod.Name = "chkPostPeriod"
        Me.chkPostPeriod.Size = New System.Drawing.Size(96, 24)
        Me.chkPostPeriod.TabIndex = 33
        Me.chkPostPeriod.Tag = "Post Period"
        Me.chkPostPeriod.Text = "Post Period"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(506, 408)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 34
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(587, 408)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 35
        Me.btnCancel.Text = "Cancel"
        '
        'uccTransactionDate
        '
        DateButton1.Caption = "Today"
        Me.uccTransactionDate.DateButtons.Add(DateButton1)
        Me.uccTransactionDate.Location = New System.Drawing.Point(136, 164)
        Me.uccTransactionDate.Name = "uccTransactionDate"
        Me.uccTransactionDate.NonAutoSizeHeight = 23
        Me.uccTransactionDate.NullDateLabel = ""
        Me.uccTransactionDate.Size = New System.Drawing.Size(87, 21)
        Me.uccTransactionDate.TabIndex = 18
        Me.uccTransactionDate.Tag = "Transaction Date"
        Me.uccTransactionDate.Value = resources.GetObject("uccTransactionDate.Value")
        '
        'uneDebit
        '
        Me.uneDebit.Location = New System.Drawing.Point(136, 288)
        Me.uneDebit.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.uneDebit.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.uneDebit.MaskInput = "nnn,nnn,nnn.nn"
        Me.uneDebit.MaxValue = 999999999.99
        Me.uneDebit.MinValue = -999999999.99
        Me.uneDebit.Name = "uneDebit"
        Me.uneDebit.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.uneDebit.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneDebit.Size = New System.Drawing.Size(104, 21)
        Me.uneDebit.TabIndex = 28
        Me.uneDebit.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneDebit.Tag = "Debit"
        '
        'uneCredit
        '
        Me.uneCredit.Location = New System.Drawing.Point(136, 312)
        Me.uneCredit.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.uneCredit.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.uneCredit.MaskInput = "nnn,nnn,nnn.nn"
        Me.uneCredit.MaxValue = 999999999.99
        Me.uneCredit.MinValue = -999999999.99
        Me.uneCredit.Name = "uneCredit"
        Me.uneCredit.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.uneCredit.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneCredit.Size = New System.Drawing.Size(104, 21)
        Me.uneCredit.TabIndex = 30
        Me.uneCredit.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneCredit.Tag = "Credit"
        '
        'frmJournalTransaction
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(672, 437)
        Me.Controls.Add(Me.uneDebit)
        Me.Controls.Add(Me.uccTransactionDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.chkPostPeriod)
        Me.Controls.Add(Me.txtTransactionDesc)
        Me.Controls.Add(Me.lblTransactionDescription)
        Me.Controls.Add(Me.lblCredit)
        Me.Controls.Add(Me.lblDebit)
        Me.Controls.Add(Me.lblAgency)
        Me.Controls.Add(Me.lblNaturalAccount)
        Me.Controls.Add(Me.lblFinancialAccount)
        Me.Controls.Add(Me.lblFund)
        Me.Controls.Add(Me.lblTransactionDate)
        Me.Controls.Add(Me.lblJournalSequence)
        Me.Controls.Add(Me.cboAgency)
        Me.Controls.Add(Me.cboNaturalAccount)
        Me.Controls.Add(Me.cboFinancialAccount)
        Me.Controls.Add(Me.cboFund)
        Me.Controls.Add(Me.lblJournalSequenceValue)
        Me.Controls.Add(Me.grpJournal)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.uneCredit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Journal_Transaction_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmJournalTransaction"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Journal Transaction"
        Me.grpJournal.ResumeLayout(False)
        CType(Me.uccTransactionDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDebit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneCredit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
