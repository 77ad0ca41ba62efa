<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankExceptionList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboExceptionReason = New System.Windows.Forms.ComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.drQuarDateRange = New WIC.Windows.Common.DateRange
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.drPaidDateRange = New WIC.Windows.Common.DateRange
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbAll = New System.Windows.Forms.RadioButton
        Me.rbInactive = New System.Windows.Forms.RadioButton
        Me.rbActive = New System.Windows.Forms.RadioButton
        Me.txtBenefitNumber = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpFinancialAccountsList = New System.Windows.Forms.GroupBox
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.SerialNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExceptionReason = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STAMPNUMBER = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaidDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CREATEDTTM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.REAPPLYIND = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Active = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BankFileName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RedeemedAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LOGID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PROGRAMCODE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConsignmentMachineId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnResolveException = New System.Windows.Forms.Button
        Me.btnExportToExcel = New System.Windows.Forms.Button
        Me.btnBankReconciliation = New System.Windows.Forms.Button
        Me.btnProcessBankingFile = New System.Windows.Forms.Button
        Me.btnExceptionHistory = New System.Windows.Forms.Button
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpFinancialAccountsList.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cboExceptionReason)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.txtBenefitNumber)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(4, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(988, 130)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search Criteria"
        '
        'cboExceptionReason
        '
        Me.cboExceptionReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExceptionReason.FormattingEnabled = True
        Me.cboExceptionReason.Items.AddRange(New Object() {"All"})
        Me.cboExceptionReason.Location = New System.Drawing.Point(106, 78)
        Me.cboExceptionReason.Name = "cboExceptionReason"
        Me.cboExceptionReason.Size = New System.Drawing.Size(353, 21)
        Me.cboExceptionReason.TabIndex = 5
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.drQuarDateRange)
        Me.GroupBox4.Location = New System.Drawing.Point(475, 72)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(300, 50)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Quarantine Date"
        '
        'drQuarDateRange
        '
        Me.drQuarDateRange.AutoSize = True
        Me.drQuarDateRange.Location = New System.Drawing.Point(12, 12)
        Me.drQuarDateRange.Name = "drQuarDateRange"
        Me.drQuarDateRange.RequiredStartValueIs = WIC.Windows.Common.DateRange.DateValueRequirement.TodayOrBefore
        Me.drQuarDateRange.Size = New System.Drawing.Size(277, 27)
        Me.drQuarDateRange.TabIndex = 0
        Me.drQuarDateRange.Tag = "DateRange"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.drPaidDateRange)
        Me.GroupBox3.Location = New System.Drawing.Point(475, 15)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(300, 51)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Paid Date"
        '
        'drPaidDateRange
        '
        Me.drPaidDateRange.AutoSize = True
        Me.drPaidDateRange.Location = New System.Drawing.Point(12, 18)
        Me.drPaidDateRange.Name = "drPaidDateRange"
        Me.drPaidDateRange.RequiredStartValueIs = WIC.Windows.Common.DateRange.DateValueRequirement.TodayOrBefore
        Me.drPaidDateRange.Size = New System.Drawing.Size(277, 27)
        Me.drPaidDateRange.TabIndex = 0
        Me.drPaidDateRange.Tag = "DateRange"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Exception Reason"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbAll)
        Me.GroupBox2.Controls.Add(Me.rbInactive)
        Me.GroupBox2.Controls.Add(Me.rbActive)
        Me.GroupBox2.Location = New System.Drawing.Point(807, 15)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(84, 107)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Status"
        '
        'rbAll
        '
        Me.rbAll.AutoSize = True
        Me.rbAll.Location = New System.Drawing.Point(12, 77)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(36, 17)
        Me.rbAll.TabIndex = 2
        Me.rbAll.Tag = ""
        Me.rbAll.Text = "All"
        Me.rbAll.UseVisualStyleBackColor = True
        '
        'rbInactive
        '
        Me.rbInactive.AutoSize = True
        Me.rbInactive.Location = New System.Drawing.Point(12, 49)
        Me.rbInactive.Name = "rbInactive"
        Me.rbInactive.Size = New System.Drawing.Size(63, 17)
        Me.rbInactive.TabIndex = 1
        Me.rbInactive.Tag = "N"
        Me.rbInactive.Text = "Inactive"
        Me.rbInactive.UseVisualStyleBackColor = True
        '
        'rbActive
        '
        Me.rbActive.AutoSize = True
        Me.rbActive.Checked = True
        Me.rbActive.Location = New System.Drawing.Point(12, 22)
        Me.rbActive.Name = "rbActive"
        Me.rbActive.Size = New System.Drawing.Size(55, 17)
        Me.rbActive.TabIndex = 0
        Me.rbActive.TabStop = True
        Me.rbActive.Tag = "Y"
        Me.rbActive.Text = "Active"
        Me.rbActive.UseVisualStyleBackColor = True
        '
        'txtBenefitNumber
        '
        Me.txtBenefitNumber.Location = New System.Drawing.Point(106, 19)
        Me.txtBenefitNumber.Name = "txtBenefitNumber"
        Me.txtBenefitNumber.Size = New System.Drawing.Size(122, 20)
        Me.txtBenefitNumber.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Benefit Number"
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(901, 98)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 7
        Me.btnSearch.Text = "&Search"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(916, 511)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'grpFinancialAccountsList
        '
        Me.grpFinancialAccountsList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFinancialAccountsList.Controls.Add(Me.DGV)
        Me.grpFinancialAccountsList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFinancialAccountsList.Location = New System.Drawing.Point(4, 152)
        Me.grpFinancialAccountsList.Name = "grpFinancialAccountsList"
        Me.grpFinancialAccountsList.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.grpFinancialAccountsList.Size = New System.Drawing.Size(988, 340)
        Me.grpFinancialAccountsList.TabIndex = 1
        Me.grpFinancialAccountsList.TabStop = False
        Me.grpFinancialAccountsList.Text = "Bank Exceptions"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SerialNo, Me.ExceptionReason, Me.STAMPNUMBER, Me.PaidDate, Me.CREATEDTTM, Me.REAPPLYIND, Me.Active, Me.BankFileName, Me.RedeemedAmt, Me.LOGID, Me.PROGRAMCODE, Me.ConsignmentMachineId})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(6, 16)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(976, 318)
        Me.DGV.StandardTab = True
        Me.DGV.TabIndex = 0
        '
        'SerialNo
        '
        Me.SerialNo.DataPropertyName = "SerialNo"
        Me.SerialNo.HeaderText = "Benefit Number"
        Me.SerialNo.MaxInputLength = 8
        Me.SerialNo.Name = "SerialNo"
        Me.SerialNo.ReadOnly = True
        Me.SerialNo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SerialNo.Width = 70
        '
        'ExceptionReason
        '
        Me.ExceptionReason.DataPropertyName = "ExceptionReason"
        Me.ExceptionReason.HeaderText = "Exception Reason"
        Me.ExceptionReason.MaxInputLength = 135
        Me.ExceptionReason.Name = "ExceptionReason"
        Me.ExceptionReason.ReadOnly = True
        Me.ExceptionReason.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ExceptionReason.Width = 270
        '
        'STAMPNUMBER
        '
        Me.STAMPNUMBER.DataPropertyName = "STAMPNUMBER"
        Me.STAMPNUMBER.HeaderText = "Stamp Number"
        Me.STAMPNUMBER.MaxInputLength = 7
        Me.STAMPNUMBER.Name = "STAMPNUMBER"
        Me.STAMPNUMBER.ReadOnly = True
        Me.STAMPNUMBER.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.STAMPNUMBER.Width = 60
        '
        'PaidDate
        '
        Me.PaidDate.DataPropertyName = "PaidDate"
        Me.PaidDate.HeaderText = "Paid Date"
        Me.PaidDate.Name = "PaidDate"
        Me.PaidDate.ReadOnly = True
        Me.PaidDate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PaidDate.Width = 75
        '
        'CREATEDTTM
        '
        Me.CREATEDTTM.DataPropertyName = "QuarantineDate"
        Me.CREATEDTTM.HeaderText = "Quarantine Date"
        Me.CREATEDTTM.Name = "CREATEDTTM"
        Me.CREATEDTTM.ReadOnly = True
        Me.CREATEDTTM.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CREATEDTTM.Width = 80
        '
        'REAPPLYIND
        '
        Me.REAPPLYIND.DataPropertyName = "REAPPLYIND"
        Me.REAPPLYIND.HeaderText = "Reapply"
        Me.REAPPLYIND.MaxInputLength = 1
        Me.REAPPLYIND.Name = "REAPPLYIND"
        Me.REAPPLYIND.ReadOnly = True
        Me.REAPPLYIND.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.REAPPLYIND.Width = 55
        '
        'Active
        '
        Me.Active.DataPropertyName = "Active"
        Me.Active.HeaderText = "Active"
        Me.Active.Name = "Active"
        Me.Active.ReadOnly = True
        Me.Active.Width = 80
        '
        'BankFileName
        '
        Me.BankFileName.DataPropertyName = "BankFileName"
        Me.BankFileName.HeaderText = "Banking File"
        Me.BankFileName.MaxInputLength = 50
        Me.BankFileName.Name = "BankFileName"
        Me.BankFileName.ReadOnly = True
        Me.BankFileName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BankFileName.Width = 200
        '
        'RedeemedAmt
        '
        Me.RedeemedAmt.DataPropertyName = "RedeemedAmt"
        Me.RedeemedAmt.HeaderText = "Redeemed Amt"
        Me.RedeemedAmt.Name = "RedeemedAmt"
        Me.RedeemedAmt.ReadOnly = True
        Me.RedeemedAmt.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RedeemedAmt.Visible = False
        '
        'LOGID
        '
        Me.LOGID.DataPropertyName = "LOGID"
        Me.LOGID.HeaderText = "LOGID"
        Me.LOGID.Name = "LOGID"
        Me.LOGID.ReadOnly = True
        Me.LOGID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'PROGRAMCODE
        '
        Me.PROGRAMCODE.DataPropertyName = "PROGRAMCODE"
        Me.PROGRAMCODE.HeaderText = "PROGRAMCODE"
        Me.PROGRAMCODE.MaxInputLength = 1
        Me.PROGRAMCODE.Name = "PROGRAMCODE"
        Me.PROGRAMCODE.ReadOnly = True
        Me.PROGRAMCODE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PROGRAMCODE.Visible = False
        '
        'ConsignmentMachineId
        '
        Me.ConsignmentMachineId.DataPropertyName = "ConsignmentMachineId"
        Me.ConsignmentMachineId.HeaderText = "Consignment Machine Name"
        Me.ConsignmentMachineId.Name = "ConsignmentMachineId"
        Me.ConsignmentMachineId.ReadOnly = True
        Me.ConsignmentMachineId.Visible = False
        '
        'btnResolveException
        '
        Me.btnResolveException.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResolveException.Enabled = False
        Me.btnResolveException.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnResolveException.Location = New System.Drawing.Point(800, 511)
        Me.btnResolveException.Name = "btnResolveException"
        Me.btnResolveException.Size = New System.Drawing.Size(110, 23)
        Me.btnResolveException.TabIndex = 6
        Me.btnResolveException.Text = "Resol&ve Exception"
        '
        'btnExportToExcel
        '
        Me.btnExportToExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportToExcel.Enabled = False
        Me.btnExportToExcel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExportToExcel.Location = New System.Drawing.Point(684, 511)
        Me.btnExportToExcel.Name = "btnExportToExcel"
        Me.btnExportToExcel.Size = New System.Drawing.Size(110, 23)
        Me.btnExportToExcel.TabIndex = 5
        Me.btnExportToExcel.Text = "&Export to Excel"
        '
        'btnBankReconciliation
        '
        Me.btnBankReconciliation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBankReconciliation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBankReconciliation.Location = New System.Drawing.Point(5, 511)
        Me.btnBankReconciliation.Name = "btnBankReconciliation"
        Me.btnBankReconciliation.Size = New System.Drawing.Size(116, 23)
        Me.btnBankReconciliation.TabIndex = 2
        Me.btnBankReconciliation.Text = "&Bank Reconciliation"
        '
        'btnProcessBankingFile
        '
        Me.btnProcessBankingFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProcessBankingFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnProcessBankingFile.Location = New System.Drawing.Point(128, 511)
        Me.btnProcessBankingFile.Name = "btnProcessBankingFile"
        Me.btnProcessBankingFile.Size = New System.Drawing.Size(116, 23)
        Me.btnProcessBankingFile.TabIndex = 3
        Me.btnProcessBankingFile.Text = "&Process Banking File"
        '
        'btnExceptionHistory
        '
        Me.btnExceptionHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExceptionHistory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExceptionHistory.Location = New System.Drawing.Point(250, 511)
        Me.btnExceptionHistory.Name = "btnExceptionHistory"
        Me.btnExceptionHistory.Size = New System.Drawing.Size(110, 23)
        Me.btnExceptionHistory.TabIndex = 4
        Me.btnExceptionHistory.Text = "Exception &History"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "SerialNo"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Benefit Number"
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 8
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.Width = 150
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "ExceptionReason"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Exception Reason"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 135
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn2.Width = 300
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "STAMPNUMBER"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Stamp Number"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 7
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "PaidDate"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Paid Date"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn4.Width = 90
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "CREATEDTTM"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Quarantine Date"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "REAPPLYIND"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Reapply"
        Me.DataGridViewTextBoxColumn6.MaxInputLength = 1
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn6.Width = 55
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "BankFileName"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Banking File"
        Me.DataGridViewTextBoxColumn7.MaxInputLength = 50
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn7.Width = 200
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "RedeemedAmt"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Redeemed Amt"
        Me.DataGridViewTextBoxColumn8.MaxInputLength = 50
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn8.Visible = False
        Me.DataGridViewTextBoxColumn8.Width = 200
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "LOGID"
        Me.DataGridViewTextBoxColumn9.HeaderText = "LOGID"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "PROGRAMCODE"
        Me.DataGridViewTextBoxColumn10.HeaderText = "PROGRAMCODE"
        Me.DataGridViewTextBoxColumn10.MaxInputLength = 1
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "ConsignmentMachineId"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Consignment Machine Name"
        Me.DataGridViewTextBoxColumn11.MaxInputLength = 1
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "ConsignmentMachineId"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Consignment Machine Name"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'frmBankExceptionList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(1003, 554)
        Me.Controls.Add(Me.btnBankReconciliation)
        Me.Controls.Add(Me.btnProcessBankingFile)
        Me.Controls.Add(Me.btnExceptionHistory)
        Me.Controls.Add(Me.btnExportToExcel)
        Me.Controls.Add(Me.btnResolveException)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpFinancialAccountsList)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1019, 592)
        Me.Name = "frmBankExceptionList"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bank Exceptions"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpFinancialAccountsList.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboExceptionReason As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBenefitNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpFinancialAccountsList As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView

    Friend WithEvents rbAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbInactive As System.Windows.Forms.RadioButton
    Friend WithEvents rbActive As System.Windows.Forms.RadioButton
    Friend WithEvents drPaidDateRange As WIC.Windows.Common.DateRange
    Friend WithEvents btnResolveException As System.Windows.Forms.Button
    Friend WithEvents btnExportToExcel As System.Windows.Forms.Button
    Friend WithEvents btnBankReconciliation As System.Windows.Forms.Button
    Friend WithEvents btnProcessBankingFile As System.Windows.Forms.Button
    Friend WithEvents btnExceptionHistory As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents drQuarDateRange As WIC.Windows.Common.DateRange
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExceptionReason As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STAMPNUMBER As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaidDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CREATEDTTM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents REAPPLYIND As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Active As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankFileName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RedeemedAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LOGID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PROGRAMCODE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConsignmentMachineId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
