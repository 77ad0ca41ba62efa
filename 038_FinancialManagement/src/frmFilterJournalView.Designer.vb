Partial Class frmFilterJournalView
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents chkSelectByTranDt As System.Windows.Forms.CheckBox
    Friend WithEvents lblStartingDate As System.Windows.Forms.Label
    Friend WithEvents chkSortByTransactionDate As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblEndingDate As System.Windows.Forms.Label
    Friend WithEvents txtJournalID As System.Windows.Forms.TextBox
    Friend WithEvents lblJournalID As System.Windows.Forms.Label
    Friend WithEvents lblAccountingPeriod As System.Windows.Forms.Label
    Friend WithEvents lblJournalType As System.Windows.Forms.Label
    Friend WithEvents lblFund As System.Windows.Forms.Label
    Friend WithEvents lblFinancialAccount As System.Windows.Forms.Label
    Friend WithEvents lblNaturalAccount As System.Windows.Forms.Label
    Friend WithEvents lblAgency As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblValueType As System.Windows.Forms.Label
    Friend WithEvents lblCreatedBy As System.Windows.Forms.Label
    Friend WithEvents uccStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents cboJournalType As System.Windows.Forms.ComboBox
    Friend WithEvents cboFund As System.Windows.Forms.ComboBox
    Friend WithEvents cboFinancialAccount As System.Windows.Forms.ComboBox
    Friend WithEvents cboNaturalAccount As System.Windows.Forms.ComboBox
    Friend WithEvents cboAgency As System.Windows.Forms.ComboBox
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cboValueType As System.Windows.Forms.ComboBox
    Friend WithEvents cboCreatedBy As System.Windows.Forms.ComboBox
    Friend WithEvents cboAccountingPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim dateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFilterJournalView))
        Dim dateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.chkSelectByTranDt = New System.Windows.Forms.CheckBox
        Me.lblStartingDate = New System.Windows.Forms.Label
        Me.lblEndingDate = New System.Windows.Forms.Label
        Me.txtJournalID = New System.Windows.Forms.TextBox
        Me.lblJournalID = New System.Windows.Forms.Label
        Me.lblAccountingPeriod = New System.Windows.Forms.Label
        Me.cboAccountingPeriod = New System.Windows.Forms.ComboBox
        Me.cboJournalType = New System.Windows.Forms.ComboBox
        Me.lblJournalType = New System.Windows.Forms.Label
        Me.cboFund = New System.Windows.Forms.ComboBox
        Me.lblFund = New System.Windows.Forms.Label
        Me.cboFinancialAccount = New System.Windows.Forms.ComboBox
        Me.lblFinancialAccount = New System.Windows.Forms.Label
        Me.cboNaturalAccount = New System.Windows.Forms.ComboBox
        Me.lblNaturalAccount = New System.Windows.Forms.Label
        Me.cboAgency = New System.Windows.Forms.ComboBox
        Me.lblAgency = New System.Windows.Forms.Label
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.cboValueType = New System.Windows.Forms.ComboBox
        Me.lblValueType = New System.Windows.Forms.Label
        Me.cboCreatedBy = New System.Windows.Forms.ComboBox
        Me.lblCreatedBy = New System.Windows.Forms.Label
        Me.chkSortByTransactionDate = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.uccStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.uccEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkSelectByTranDt
        '
        Me.chkSelectByTranDt.Checked = True
        Me.chkSelectByTranDt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelectByTranDt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSelectByTranDt.Location = New System.Drawing.Point(110, 11)
        Me.chkSelectByTranDt.Name = "chkSelectByTranDt"
        Me.chkSelectByTranDt.Size = New System.Drawing.Size(184, 24)
        Me.chkSelectByTranDt.TabIndex = 0
        Me.chkSelectByTranDt.Text = "Select by Transaction Date"
        '
        'lblStartingDate
        '
        Me.lblStartingDate.Location = New System.Drawing.Point(35, 39)
        Me.lblStartingDate.Name = "lblStartingDate"
        Me.lblStartingDate.Size = New System.Drawing.Size(73, 20)
        Me.lblStartingDate.TabIndex = 1
        Me.lblStartingDate.Text = "Starting Date"
        Me.lblStartingDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEndingDate
        '
        Me.lblEndingDate.Location = New System.Drawing.Point(233, 40)
        Me.lblEndingDate.Name = "lblEndingDate"
        Me.lblEndingDate.Size = New System.Drawing.Size(66, 20)
        Me.lblEndingDate.TabIndex = 3
        Me.lblEndingDate.Text = "Ending Date"
        Me.lblEndingDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtJournalID
        '
        Me.txtJournalID.Location = New System.Drawing.Point(110, 63)
        Me.txtJournalID.Name = "txtJournalID"
        Me.txtJournalID.Size = New System.Drawing.Size(72, 20)
        Me.txtJournalID.TabIndex = 6
        Me.txtJournalID.Text = ""
        '
        'lblJournalID
        '
        Me.lblJournalID.Location = New System.Drawing.Point(52, 63)
        Me.lblJournalID.Name = "lblJournalID"
        Me.lblJournalID.Size = New System.Drawing.Size(56, 20)
        Me.lblJournalID.TabIndex = 5
        Me.lblJournalID.Text = "Journal ID"
        Me.lblJournalID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAccountingPeriod
        '
        Me.lblAccountingPeriod.Location = New System.Drawing.Point(12, 88)
        Me.lblAccountingPeriod.Name = "lblAccountingPeriod"
        Me.lblAccountingPeriod.Size = New System.Drawing.Size(96, 21)
        Me.lblAccountingPeriod.TabIndex = 7
        Me.lblAccountingPeriod.Text = "Accounting Period"
        Me.lblAccountingPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAccountingPeriod
        '
        Me.cboAccountingPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccountingPeriod.Location = New System.Drawing.Point(110, 88)
        Me.cboAccountingPeriod.Name = "cboAccountingPeriod"
        Me.cboAccountingPeriod.Size = New System.Drawing.Size(72, 21)
        Me.cboAccountingPeriod.TabIndex = 8
        '
        'cboJournalType
        '
        Me.cboJournalType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJournalType.Location = New System.Drawing.Point(110, 114)
        Me.cboJournalType.Name = "cboJournalType"
        Me.cboJournalType.Size = New System.Drawing.Size(446, 21)
        Me.cboJournalType.TabIndex = 10
        '
        'lblJournalType
        '
        Me.lblJournalType.Location = New System.Drawing.Point(38, 114)
        Me.lblJournalType.Name = "lblJournalType"
        Me.lblJournalType.Size = New System.Drawing.Size(70, 21)
        Me.lblJournalType.TabIndex = 9
        Me.lblJournalType.Text = "Journal Type"
        Me.lblJournalType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFund
        '
        Me.cboFund.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFund.Location = New System.Drawing.Point(110, 139)
        Me.cboFund.Name = "cboFund"
        Me.cboFund.Size = New System.Drawing.Size(446, 21)
        Me.cboFund.TabIndex = 12
        '
        'lblFund
        '
        Me.lblFund.Location = New System.Drawing.Point(75, 139)
        Me.lblFund.Name = "lblFund"
        Me.lblFund.Size = New System.Drawing.Size(30, 21)
        Me.lblFund.TabIndex = 11
        Me.lblFund.Text = "Fund"
        Me.lblFund.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFinancialAccount
        '
        Me.cboFinancialAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFinancialAccount.Location = New System.Drawing.Point(110, 163)
        Me.cboFinancialAccount.Name = "cboFinancialAccount"
        Me.cboFinancialAccount.Size = New System.Drawing.Size(446, 21)
        Me.cboFinancialAccount.TabIndex = 14
        '
        'lblFinancialAccount
        '
        Me.lblFinancialAccount.Location = New System.Drawing.Point(14, 162)
        Me.lblFinancialAccount.Name = "lblFinancialAccount"
        Me.lblFinancialAccount.Size = New System.Drawing.Size(94, 21)
        Me.lblFinancialAccount.TabIndex = 13
        Me.lblFinancialAccount.Text = "Financial Account"
        Me.lblFinancialAccount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboNaturalAccount
        '
        Me.cboNaturalAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNaturalAccount.Location = New System.Drawing.Point(110, 187)
        Me.cboNaturalAccount.Name = "cboNaturalAccount"
        Me.cboNaturalAccount.Size = New System.Drawing.Size(446, 21)
        Me.cboNaturalAccount.TabIndex = 16
        '
        'lblNaturalAccount
        '
        Me.lblNaturalAccount.Location = New System.Drawing.Point(21, 186)
        Me.lblNaturalAccount.Name = "lblNaturalAccount"
        Me.lblNaturalAccount.Size = New System.Drawing.Size(85, 21)
        Me.lblNaturalAccount.TabIndex = 15
        Me.lblNaturalAccount.Text = "Natural Account"
        Me.lblNaturalAccount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.Location = New System.Drawing.Point(110, 211)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(446, 21)
        Me.cboAgency.TabIndex = 18
        '
        'lblAgency
        '
        Me.lblAgency.Location = New System.Drawing.Point(63, 211)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(42, 21)
        Me.lblAgency.TabIndex = 17
        Me.lblAgency.Text = "Agency"
        Me.lblAgency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Location = New System.Drawing.Point(110, 235)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(136, 21)
        Me.cboStatus.TabIndex = 20
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(69, 235)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(36, 21)
        Me.lblStatus.TabIndex = 19
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboValueType
        '
        Me.cboValueType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboValueType.Location = New System.Drawing.Point(110, 260)
        Me.cboValueType.Name = "cboValueType"
        Me.cboValueType.Size = New System.Drawing.Size(136, 21)
        Me.cboValueType.TabIndex = 22
        '
        'lblValueType
        '
        Me.lblValueType.Location = New System.Drawing.Point(44, 260)
        Me.lblValueType.Name = "lblValueType"
        Me.lblValueType.Size = New System.Drawing.Size(61, 21)
        Me.lblValueType.TabIndex = 21
        Me.lblValueType.Text = "Value Type"
        Me.lblValueType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCreatedBy
        '
        Me.cboCreatedBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCreatedBy.Location = New System.Drawing.Point(110, 286)
        Me.cboCreatedBy.Name = "cboCreatedBy"
        Me.cboCreatedBy.Size = New System.Drawing.Size(136, 21)
        Me.cboCreatedBy.TabIndex = 24
        '
        'lblCreatedBy
        '
        Me.lblCreatedBy.Location = New System.Drawing.Point(45, 288)
        Me.lblCreatedBy.Name = "lblCreatedBy"
        Me.lblCreatedBy.Size = New System.Drawing.Size(61, 21)
        Me.lblCreatedBy.TabIndex = 23
        Me.lblCreatedBy.Text = "Created By"
        Me.lblCreatedBy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkSortByTransactionDate
        '
        Me.chkSortByTransactionDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSortByTransactionDate.Location = New System.Drawing.Point(110, 311)
        Me.chkSortByTransactionDate.Name = "chkSortByTransactionDate"
        Me.chkSortByTransactionDate.Size = New System.Drawing.Size(184, 24)
        Me.chkSortByTransactionDate.TabIndex = 25
        Me.chkSortByTransactionDate.Text = "Sort by Transaction Date"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(490, 360)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 27
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(409, 360)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 26
        Me.btnOK.Text = "OK"
        '
        'uccStartDate
        '
        dateButton1.Caption = "Today"
        Me.uccStartDate.DateButtons.Add(dateButton1)
        Me.uccStartDate.Location = New System.Drawing.Point(111, 38)
        Me.uccStartDate.Name = "uccStartDate"
        Me.uccStartDate.NonAutoSizeHeight = 23
        Me.uccStartDate.NullDateLabel = ""
        Me.uccStartDate.Size = New System.Drawing.Size(87, 21)
        Me.uccStartDate.TabIndex = 2
        Me.uccStartDate.Tag = "StartDate"
        Me.uccStartDate.Value = CType(resources.GetObject("uccStartDate.Value"), Object)
        '
        'uccEndDate
        '
        dateButton2.Caption = "Today"
        Me.uccEndDate.DateButtons.Add(dateButton2)
        Me.uccEndDate.Location = New System.Drawing.Point(302, 38)
        Me.uccEndDate.Name = "uccEndDate"
        Me.uccEndDate.NonAutoSizeHeight = 23
        Me.uccEndDate.NullDateLabel = ""
        Me.uccEndDate.Size = New System.Drawing.Size(87, 21)
        Me.uccEndDate.TabIndex = 4
        Me.uccEndDate.Tag = "EndDate"
        Me.uccEndDate.Value = CType(resources.GetObject("uccEndDate.Value"), Object)
        '
        'frmFilterJournalView
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(576, 389)
        Me.Controls.Add(Me.uccStartDate)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.chkSortByTransactionDate)
        Me.Controls.Add(Me.cboCreatedBy)
        Me.Controls.Add(Me.lblCreatedBy)
        Me.Controls.Add(Me.cboValueType)
        Me.Controls.Add(Me.lblValueType)
        Me.Controls.Add(Me.cboStatus)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cboAgency)
        Me.Controls.Add(Me.lblAgency)
        Me.Controls.Add(Me.cboNaturalAccount)
        Me.Controls.Add(Me.lblNaturalAccount)
        Me.Controls.Add(Me.cboFinancialAccount)
        Me.Controls.Add(Me.lblFinancialAccount)
        Me.Controls.Add(Me.cboFund)
        Me.Controls.Add(Me.lblFund)
        Me.Controls.Add(Me.cboJournalType)
        Me.Controls.Add(Me.lblJournalType)
        Me.Controls.Add(Me.cboAccountingPeriod)
        Me.Controls.Add(Me.lblAccountingPeriod)
        Me.Controls.Add(Me.txtJournalID)
        Me.Controls.Add(Me.chkSelectByTranDt)
        Me.Controls.Add(Me.lblJournalID)
        Me.Controls.Add(Me.lblEndingDate)
        Me.Controls.Add(Me.lblStartingDate)
        Me.Controls.Add(Me.uccEndDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Filter_Journal_View_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFilterJournalView"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Title
        CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
