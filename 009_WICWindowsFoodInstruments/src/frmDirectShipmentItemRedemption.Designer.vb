<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDirectShipmentItemRedemption
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnUseDefault As System.Windows.Forms.Button
    Friend WithEvents grpFoodPrescription As WIC.Windows.Common.GroupBox
    Friend WithEvents btnAddItem As System.Windows.Forms.Button
    Friend WithEvents btnEditItem As System.Windows.Forms.Button
    Friend WithEvents btnDeleteItem As System.Windows.Forms.Button
    Protected WithEvents uccEffectiveDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblEffectiveDate As System.Windows.Forms.Label
    Friend WithEvents grpMilkProducts As WIC.Windows.Common.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMaximumValue As System.Windows.Forms.Label
    Friend WithEvents lblAllocatedValue As System.Windows.Forms.Label
    Friend WithEvents lblAllocated As System.Windows.Forms.Label
    Friend WithEvents lblRemainingValue As System.Windows.Forms.Label
    Friend WithEvents lblRemaining As System.Windows.Forms.Label
    Friend WithEvents lblEnhancedBFPrescription As System.Windows.Forms.Label
    Friend WithEvents btnDistribution As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim DateButton4 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Me.grpIssueDate = New System.Windows.Forms.GroupBox()
        Me.uccIssueDateTo = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo()
        Me.lblIssueDateTo = New System.Windows.Forms.Label()
        Me.uccIssueDateFrom = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo()
        Me.lblIssueDateFrom = New System.Windows.Forms.Label()
        Me.btnExportToExcel = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.chkZeroPaidAmount = New System.Windows.Forms.CheckBox()
        Me.umeHouseholdID = New WIC.Windows.Common.UltraMaskedEditControl()
        Me.umeStateWicID = New WIC.Windows.Common.UltraMaskedEditControl()
        Me.lblStateWICIDCaption = New System.Windows.Forms.Label()
        Me.lblHouseholdIDCaption = New System.Windows.Forms.Label()
        Me.lblBenefitNumberCaption = New System.Windows.Forms.Label()
        Me.umeBenefitNumber = New WIC.Windows.Common.UltraMaskedEditControl()
        Me.cboFoodDistItem = New System.Windows.Forms.ComboBox()
        Me.lblFoodDistItemCaption = New System.Windows.Forms.Label()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.grpPaidDate = New System.Windows.Forms.GroupBox()
        Me.uccPaidDateTo = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo()
        Me.lblPaidDateTo = New System.Windows.Forms.Label()
        Me.uccPaidDateFrom = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo()
        Me.lblPaidDateFrom = New System.Windows.Forms.Label()
        Me.grpDirectShipmentItems = New System.Windows.Forms.GroupBox()
        Me.dgvDirectShipmentItems = New WIC.Windows.Common.EditableDataGridView()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.chkNullPaidDate = New System.Windows.Forms.CheckBox()
        Me.grpIssueDate.SuspendLayout()
        CType(Me.uccIssueDateTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccIssueDateFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPaidDate.SuspendLayout()
        CType(Me.uccPaidDateTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccPaidDateFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDirectShipmentItems.SuspendLayout()
        CType(Me.dgvDirectShipmentItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpIssueDate
        '
        Me.grpIssueDate.Controls.Add(Me.uccIssueDateTo)
        Me.grpIssueDate.Controls.Add(Me.lblIssueDateTo)
        Me.grpIssueDate.Controls.Add(Me.uccIssueDateFrom)
        Me.grpIssueDate.Controls.Add(Me.lblIssueDateFrom)
        Me.grpIssueDate.Location = New System.Drawing.Point(234, 24)
        Me.grpIssueDate.Name = "grpIssueDate"
        Me.grpIssueDate.Size = New System.Drawing.Size(272, 52)
        Me.grpIssueDate.TabIndex = 3
        Me.grpIssueDate.TabStop = False
        Me.grpIssueDate.Text = "Issue Date"
        '
        'uccIssueDateTo
        '
        Me.uccIssueDateTo.BackColor = System.Drawing.SystemColors.Window
        Me.uccIssueDateTo.DateButtons.Add(DateButton1)
        Me.uccIssueDateTo.Format = "MM/dd/yyyy"
        Me.uccIssueDateTo.Location = New System.Drawing.Point(177, 21)
        Me.uccIssueDateTo.Name = "uccIssueDateTo"
        Me.uccIssueDateTo.NonAutoSizeHeight = 21
        Me.uccIssueDateTo.NullDateLabel = ""
        Me.uccIssueDateTo.Size = New System.Drawing.Size(88, 21)
        Me.uccIssueDateTo.TabIndex = 1
        Me.uccIssueDateTo.Tag = "IssueDateTo"
        Me.uccIssueDateTo.Value = Nothing
        '
        'lblIssueDateTo
        '
        Me.lblIssueDateTo.Location = New System.Drawing.Point(153, 25)
        Me.lblIssueDateTo.Name = "lblIssueDateTo"
        Me.lblIssueDateTo.Size = New System.Drawing.Size(30, 14)
        Me.lblIssueDateTo.TabIndex = 3
        Me.lblIssueDateTo.Tag = "Issue To Date"
        Me.lblIssueDateTo.Text = "To"
        Me.lblIssueDateTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uccIssueDateFrom
        '
        Me.uccIssueDateFrom.BackColor = System.Drawing.SystemColors.Window
        Me.uccIssueDateFrom.DateButtons.Add(DateButton2)
        Me.uccIssueDateFrom.Format = "MM/dd/yyyy"
        Me.uccIssueDateFrom.Location = New System.Drawing.Point(41, 21)
        Me.uccIssueDateFrom.Name = "uccIssueDateFrom"
        Me.uccIssueDateFrom.NonAutoSizeHeight = 21
        Me.uccIssueDateFrom.NullDateLabel = ""
        Me.uccIssueDateFrom.Size = New System.Drawing.Size(88, 21)
        Me.uccIssueDateFrom.TabIndex = 0
        Me.uccIssueDateFrom.Tag = "IssueDateFrom"
        Me.uccIssueDateFrom.Value = Nothing
        '
        'lblIssueDateFrom
        '
        Me.lblIssueDateFrom.Location = New System.Drawing.Point(5, 25)
        Me.lblIssueDateFrom.Name = "lblIssueDateFrom"
        Me.lblIssueDateFrom.Size = New System.Drawing.Size(40, 14)
        Me.lblIssueDateFrom.TabIndex = 2
        Me.lblIssueDateFrom.Tag = "Issue From Date"
        Me.lblIssueDateFrom.Text = "From"
        Me.lblIssueDateFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExportToExcel
        '
        Me.btnExportToExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExportToExcel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExportToExcel.Location = New System.Drawing.Point(15, 488)
        Me.btnExportToExcel.Name = "btnExportToExcel"
        Me.btnExportToExcel.Size = New System.Drawing.Size(89, 23)
        Me.btnExportToExcel.TabIndex = 11
        Me.btnExportToExcel.Tag = "Export To Excel"
        Me.btnExportToExcel.Text = "&Export to Excel"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(846, 488)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Tag = "Cancel"
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(758, 488)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Tag = "OK"
        Me.btnOK.Text = "OK"
        '
        'chkZeroPaidAmount
        '
        Me.chkZeroPaidAmount.BackColor = System.Drawing.Color.Transparent
        Me.chkZeroPaidAmount.Location = New System.Drawing.Point(529, 43)
        Me.chkZeroPaidAmount.Name = "chkZeroPaidAmount"
        Me.chkZeroPaidAmount.Size = New System.Drawing.Size(195, 24)
        Me.chkZeroPaidAmount.TabIndex = 5
        Me.chkZeroPaidAmount.Tag = "Only Show Paid Amounts of Zero"
        Me.chkZeroPaidAmount.Text = "Only Show Paid Amounts of Zero"
        Me.chkZeroPaidAmount.UseVisualStyleBackColor = False
        '
        'umeHouseholdID
        '
        Me.umeHouseholdID.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.umeHouseholdID.InputMask = "99999999"
        Me.umeHouseholdID.Location = New System.Drawing.Point(112, 76)
        Me.umeHouseholdID.Name = "umeHouseholdID"
        Me.umeHouseholdID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeHouseholdID.Size = New System.Drawing.Size(88, 20)
        Me.umeHouseholdID.TabIndex = 1
        Me.umeHouseholdID.Tag = "HouseholdId"
        '
        'umeStateWicID
        '
        Me.umeStateWicID.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.umeStateWicID.InputMask = "99999999"
        Me.umeStateWicID.Location = New System.Drawing.Point(112, 45)
        Me.umeStateWicID.Name = "umeStateWicID"
        Me.umeStateWicID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeStateWicID.Size = New System.Drawing.Size(88, 20)
        Me.umeStateWicID.TabIndex = 0
        Me.umeStateWicID.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeStateWicID.Tag = "StateWicId"
        '
        'lblStateWICIDCaption
        '
        Me.lblStateWICIDCaption.Location = New System.Drawing.Point(21, 43)
        Me.lblStateWICIDCaption.Name = "lblStateWICIDCaption"
        Me.lblStateWICIDCaption.Size = New System.Drawing.Size(83, 23)
        Me.lblStateWICIDCaption.TabIndex = 13
        Me.lblStateWICIDCaption.Text = "State WIC ID"
        Me.lblStateWICIDCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHouseholdIDCaption
        '
        Me.lblHouseholdIDCaption.Location = New System.Drawing.Point(21, 74)
        Me.lblHouseholdIDCaption.Name = "lblHouseholdIDCaption"
        Me.lblHouseholdIDCaption.Size = New System.Drawing.Size(83, 23)
        Me.lblHouseholdIDCaption.TabIndex = 14
        Me.lblHouseholdIDCaption.Text = "Household ID"
        Me.lblHouseholdIDCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBenefitNumberCaption
        '
        Me.lblBenefitNumberCaption.Location = New System.Drawing.Point(21, 106)
        Me.lblBenefitNumberCaption.Name = "lblBenefitNumberCaption"
        Me.lblBenefitNumberCaption.Size = New System.Drawing.Size(83, 23)
        Me.lblBenefitNumberCaption.TabIndex = 15
        Me.lblBenefitNumberCaption.Text = "Benefit Number"
        Me.lblBenefitNumberCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'umeBenefitNumber
        '
        Me.umeBenefitNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.umeBenefitNumber.InputMask = "99999999"
        Me.umeBenefitNumber.Location = New System.Drawing.Point(112, 108)
        Me.umeBenefitNumber.Name = "umeBenefitNumber"
        Me.umeBenefitNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeBenefitNumber.Size = New System.Drawing.Size(88, 20)
        Me.umeBenefitNumber.TabIndex = 2
        Me.umeBenefitNumber.Tag = "HouseholdId"
        '
        'cboFoodDistItem
        '
        Me.cboFoodDistItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFoodDistItem.Location = New System.Drawing.Point(529, 115)
        Me.cboFoodDistItem.Name = "cboFoodDistItem"
        Me.cboFoodDistItem.Size = New System.Drawing.Size(392, 21)
        Me.cboFoodDistItem.TabIndex = 7
        '
        'lblFoodDistItemCaption
        '
        Me.lblFoodDistItemCaption.Location = New System.Drawing.Point(527, 89)
        Me.lblFoodDistItemCaption.Name = "lblFoodDistItemCaption"
        Me.lblFoodDistItemCaption.Size = New System.Drawing.Size(132, 23)
        Me.lblFoodDistItemCaption.TabIndex = 16
        Me.lblFoodDistItemCaption.Text = "Food Distribution Item"
        Me.lblFoodDistItemCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(841, 24)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(80, 23)
        Me.btnSearch.TabIndex = 8
        Me.btnSearch.Tag = "Search"
        Me.btnSearch.Text = "&Search"
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClear.Location = New System.Drawing.Point(841, 66)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(80, 23)
        Me.btnClear.TabIndex = 9
        Me.btnClear.Tag = "Clear"
        Me.btnClear.Text = "&Clear"
        '
        'grpPaidDate
        '
        Me.grpPaidDate.Controls.Add(Me.uccPaidDateTo)
        Me.grpPaidDate.Controls.Add(Me.lblPaidDateTo)
        Me.grpPaidDate.Controls.Add(Me.uccPaidDateFrom)
        Me.grpPaidDate.Controls.Add(Me.lblPaidDateFrom)
        Me.grpPaidDate.Location = New System.Drawing.Point(234, 86)
        Me.grpPaidDate.Name = "grpPaidDate"
        Me.grpPaidDate.Size = New System.Drawing.Size(272, 52)
        Me.grpPaidDate.TabIndex = 4
        Me.grpPaidDate.TabStop = False
        Me.grpPaidDate.Text = "Paid Date"
        '
        'uccPaidDateTo
        '
        Me.uccPaidDateTo.BackColor = System.Drawing.SystemColors.Window
        Me.uccPaidDateTo.DateButtons.Add(DateButton3)
        Me.uccPaidDateTo.Format = "MM/dd/yyyy"
        Me.uccPaidDateTo.Location = New System.Drawing.Point(177, 21)
        Me.uccPaidDateTo.Name = "uccPaidDateTo"
        Me.uccPaidDateTo.NonAutoSizeHeight = 21
        Me.uccPaidDateTo.NullDateLabel = ""
        Me.uccPaidDateTo.Size = New System.Drawing.Size(88, 21)
        Me.uccPaidDateTo.TabIndex = 1
        Me.uccPaidDateTo.Tag = "PaidDateTo"
        Me.uccPaidDateTo.Value = Nothing
        '
        'lblPaidDateTo
        '
        Me.lblPaidDateTo.Location = New System.Drawing.Point(153, 25)
        Me.lblPaidDateTo.Name = "lblPaidDateTo"
        Me.lblPaidDateTo.Size = New System.Drawing.Size(30, 14)
        Me.lblPaidDateTo.TabIndex = 3
        Me.lblPaidDateTo.Tag = "Paid To Date"
        Me.lblPaidDateTo.Text = "To"
        Me.lblPaidDateTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uccPaidDateFrom
        '
        Me.uccPaidDateFrom.BackColor = System.Drawing.SystemColors.Window
        Me.uccPaidDateFrom.DateButtons.Add(DateButton4)
        Me.uccPaidDateFrom.Format = "MM/dd/yyyy"
        Me.uccPaidDateFrom.Location = New System.Drawing.Point(41, 21)
        Me.uccPaidDateFrom.Name = "uccPaidDateFrom"
        Me.uccPaidDateFrom.NonAutoSizeHeight = 21
        Me.uccPaidDateFrom.NullDateLabel = ""
        Me.uccPaidDateFrom.Size = New System.Drawing.Size(88, 21)
        Me.uccPaidDateFrom.TabIndex = 0
        Me.uccPaidDateFrom.Tag = "PaidDateFrom"
        Me.uccPaidDateFrom.Value = Nothing
        '
        'lblPaidDateFrom
        '
        Me.lblPaidDateFrom.Location = New System.Drawing.Point(5, 25)
        Me.lblPaidDateFrom.Name = "lblPaidDateFrom"
        Me.lblPaidDateFrom.Size = New System.Drawing.Size(40, 14)
        Me.lblPaidDateFrom.TabIndex = 2
        Me.lblPaidDateFrom.Tag = "Paid From Date"
        Me.lblPaidDateFrom.Text = "From"
        Me.lblPaidDateFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpDirectShipmentItems
        '
        Me.grpDirectShipmentItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDirectShipmentItems.Controls.Add(Me.dgvDirectShipmentItems)
        Me.grpDirectShipmentItems.Location = New System.Drawing.Point(15, 151)
        Me.grpDirectShipmentItems.Name = "grpDirectShipmentItems"
        Me.grpDirectShipmentItems.Size = New System.Drawing.Size(894, 325)
        Me.grpDirectShipmentItems.TabIndex = 10
        Me.grpDirectShipmentItems.TabStop = False
        Me.grpDirectShipmentItems.Text = "Direct Shipment Items"
        '
        'dgvDirectShipmentItems
        '
        Me.dgvDirectShipmentItems.AllowUserToAddRows = False
        Me.dgvDirectShipmentItems.AllowUserToDeleteRows = False
        Me.dgvDirectShipmentItems.AllowUserToResizeColumns = True
        Me.dgvDirectShipmentItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvDirectShipmentItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDirectShipmentItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDirectShipmentItems.EditColor = System.Drawing.SystemColors.Window
        Me.dgvDirectShipmentItems.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvDirectShipmentItems.Location = New System.Drawing.Point(9, 19)
        Me.dgvDirectShipmentItems.Name = "dgvDirectShipmentItems"
        Me.dgvDirectShipmentItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvDirectShipmentItems.Size = New System.Drawing.Size(876, 297)
        Me.dgvDirectShipmentItems.TabIndex = 0
        '
        'chkNullPaidDate
        '
        Me.chkNullPaidDate.BackColor = System.Drawing.Color.Transparent
        Me.chkNullPaidDate.Location = New System.Drawing.Point(529, 66)
        Me.chkNullPaidDate.Name = "chkNullPaidDate"
        Me.chkNullPaidDate.Size = New System.Drawing.Size(195, 24)
        Me.chkNullPaidDate.TabIndex = 6
        Me.chkNullPaidDate.Tag = "Only Show Paid Amounts of Zero"
        Me.chkNullPaidDate.Text = "Include Items without a Paid Date"
        Me.chkNullPaidDate.UseVisualStyleBackColor = False
        '
        'frmDirectShipmentItemRedemption
        '
        Me.AcceptButton = Me.btnSearch
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(934, 523)
        Me.Controls.Add(Me.chkNullPaidDate)
        Me.Controls.Add(Me.grpDirectShipmentItems)
        Me.Controls.Add(Me.grpPaidDate)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.cboFoodDistItem)
        Me.Controls.Add(Me.lblFoodDistItemCaption)
        Me.Controls.Add(Me.lblBenefitNumberCaption)
        Me.Controls.Add(Me.umeBenefitNumber)
        Me.Controls.Add(Me.lblHouseholdIDCaption)
        Me.Controls.Add(Me.lblStateWICIDCaption)
        Me.Controls.Add(Me.umeHouseholdID)
        Me.Controls.Add(Me.umeStateWicID)
        Me.Controls.Add(Me.chkZeroPaidAmount)
        Me.Controls.Add(Me.grpIssueDate)
        Me.Controls.Add(Me.btnExportToExcel)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MinimumSize = New System.Drawing.Size(950, 561)
        Me.Name = "frmDirectShipmentItemRedemption"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Direct Shipment Item Redemption"
        Me.grpIssueDate.ResumeLayout(False)
        Me.grpIssueDate.PerformLayout()
        CType(Me.uccIssueDateTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccIssueDateFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPaidDate.ResumeLayout(False)
        Me.grpPaidDate.PerformLayout()
        CType(Me.uccPaidDateTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccPaidDateFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDirectShipmentItems.ResumeLayout(False)
        CType(Me.dgvDirectShipmentItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpIssueDate As System.Windows.Forms.GroupBox
    Friend WithEvents btnExportToExcel As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkZeroPaidAmount As System.Windows.Forms.CheckBox
    Friend WithEvents umeHouseholdID As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeStateWicID As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblStateWICIDCaption As System.Windows.Forms.Label
    Friend WithEvents lblHouseholdIDCaption As System.Windows.Forms.Label
    Friend WithEvents lblBenefitNumberCaption As System.Windows.Forms.Label
    Friend WithEvents umeBenefitNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents cboFoodDistItem As System.Windows.Forms.ComboBox
    Friend WithEvents lblFoodDistItemCaption As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents uccIssueDateTo As WIC.Windows.Common.HaloSafe.UltraCalendarCombo
    Friend WithEvents lblIssueDateTo As System.Windows.Forms.Label
    Friend WithEvents uccIssueDateFrom As WIC.Windows.Common.HaloSafe.UltraCalendarCombo
    Friend WithEvents lblIssueDateFrom As System.Windows.Forms.Label
    Friend WithEvents grpPaidDate As System.Windows.Forms.GroupBox
    Friend WithEvents uccPaidDateTo As WIC.Windows.Common.HaloSafe.UltraCalendarCombo
    Friend WithEvents lblPaidDateTo As System.Windows.Forms.Label
    Friend WithEvents uccPaidDateFrom As WIC.Windows.Common.HaloSafe.UltraCalendarCombo
    Friend WithEvents lblPaidDateFrom As System.Windows.Forms.Label
    Friend WithEvents grpDirectShipmentItems As System.Windows.Forms.GroupBox
    Friend WithEvents dgvDirectShipmentItems As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents chkNullPaidDate As System.Windows.Forms.CheckBox
End Class
