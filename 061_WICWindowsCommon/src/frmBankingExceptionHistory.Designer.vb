<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankingExceptionHistory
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
        Me.btnExportToExcel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.drPaidDateRange = New WIC.Windows.Common.DateRange
        Me.cboExceptionReason = New System.Windows.Forms.ComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.drQuarDateRange = New WIC.Windows.Common.DateRange
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtBenefitNumber = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboAction = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpFinancialAccountsList = New System.Windows.Forms.GroupBox
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.HistoryDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Action = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SerialNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ExceptionReason = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.STAMPNUMBER = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PaidDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuarantineDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.REAPPLYIND = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Active = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BankFileName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RedeemedAmt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LOGID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PROGRAMCODE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grpFinancialAccountsList.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExportToExcel
        '
        Me.btnExportToExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportToExcel.Enabled = False
        Me.btnExportToExcel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExportToExcel.Location = New System.Drawing.Point(812, 557)
        Me.btnExportToExcel.Name = "btnExportToExcel"
        Me.btnExportToExcel.Size = New System.Drawing.Size(110, 23)
        Me.btnExportToExcel.TabIndex = 2
        Me.btnExportToExcel.Text = "&Export to Excel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.cboExceptionReason)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtBenefitNumber)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cboAction)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(994, 134)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search Criteria"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.drPaidDateRange)
        Me.GroupBox3.Location = New System.Drawing.Point(485, 23)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(300, 51)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Paid Date"
        '
        'drPaidDateRange
        '
        Me.drPaidDateRange.AutoSize = True
        Me.drPaidDateRange.Location = New System.Drawing.Point(12, 15)
        Me.drPaidDateRange.Name = "drPaidDateRange"
        Me.drPaidDateRange.RequiredStartValueIs = WIC.Windows.Common.DateRange.DateValueRequirement.TodayOrBefore
        Me.drPaidDateRange.Size = New System.Drawing.Size(277, 27)
        Me.drPaidDateRange.TabIndex = 1
        Me.drPaidDateRange.Tag = "DateRange"
        '
        'cboExceptionReason
        '
        Me.cboExceptionReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExceptionReason.FormattingEnabled = True
        Me.cboExceptionReason.Items.AddRange(New Object() {"All"})
        Me.cboExceptionReason.Location = New System.Drawing.Point(106, 96)
        Me.cboExceptionReason.Name = "cboExceptionReason"
        Me.cboExceptionReason.Size = New System.Drawing.Size(356, 21)
        Me.cboExceptionReason.TabIndex = 6
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.drQuarDateRange)
        Me.GroupBox4.Location = New System.Drawing.Point(485, 80)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(300, 50)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Quarantine Date"
        '
        'drQuarDateRange
        '
        Me.drQuarDateRange.AutoSize = True
        Me.drQuarDateRange.Location = New System.Drawing.Point(12, 15)
        Me.drQuarDateRange.Name = "drQuarDateRange"
        Me.drQuarDateRange.RequiredStartValueIs = WIC.Windows.Common.DateRange.DateValueRequirement.TodayOrBefore
        Me.drQuarDateRange.Size = New System.Drawing.Size(277, 27)
        Me.drQuarDateRange.TabIndex = 1
        Me.drQuarDateRange.Tag = "DateRange"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Exception Reason"
        '
        'txtBenefitNumber
        '
        Me.txtBenefitNumber.Location = New System.Drawing.Point(106, 37)
        Me.txtBenefitNumber.MaxLength = 8
        Me.txtBenefitNumber.Name = "txtBenefitNumber"
        Me.txtBenefitNumber.Size = New System.Drawing.Size(122, 20)
        Me.txtBenefitNumber.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Benefit Number"
        '
        'cboAction
        '
        Me.cboAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction.FormattingEnabled = True
        Me.cboAction.Items.AddRange(New Object() {"All"})
        Me.cboAction.Location = New System.Drawing.Point(877, 40)
        Me.cboAction.Name = "cboAction"
        Me.cboAction.Size = New System.Drawing.Size(100, 21)
        Me.cboAction.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(833, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Action"
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(904, 98)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 8
        Me.btnSearch.Text = "&Search"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(931, 557)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'grpFinancialAccountsList
        '
        Me.grpFinancialAccountsList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFinancialAccountsList.Controls.Add(Me.DGV)
        Me.grpFinancialAccountsList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFinancialAccountsList.Location = New System.Drawing.Point(12, 152)
        Me.grpFinancialAccountsList.Name = "grpFinancialAccountsList"
        Me.grpFinancialAccountsList.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.grpFinancialAccountsList.Size = New System.Drawing.Size(1000, 396)
        Me.grpFinancialAccountsList.TabIndex = 1
        Me.grpFinancialAccountsList.TabStop = False
        Me.grpFinancialAccountsList.Text = "Exception History"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.HistoryDate, Me.Action, Me.SerialNo, Me.ExceptionReason, Me.STAMPNUMBER, Me.PaidDate, Me.QuarantineDate, Me.REAPPLYIND, Me.Active, Me.BankFileName, Me.RedeemedAmt, Me.LOGID, Me.PROGRAMCODE})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(6, 16)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(988, 374)
        Me.DGV.StandardTab = True
        Me.DGV.TabIndex = 1
        '
        'HistoryDate
        '
        Me.HistoryDate.DataPropertyName = "Createdttm"
        Me.HistoryDate.HeaderText = "History Date"
        Me.HistoryDate.Name = "HistoryDate"
        Me.HistoryDate.ReadOnly = True
        Me.HistoryDate.Width = 130
        '
        'Action
        '
        Me.Action.DataPropertyName = "ExceptionAction"
        Me.Action.HeaderText = "Action"
        Me.Action.Name = "Action"
        Me.Action.ReadOnly = True
        Me.Action.Width = 80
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
        'QuarantineDate
        '
        Me.QuarantineDate.DataPropertyName = "ArchivedCREATEDTTM"
        Me.QuarantineDate.HeaderText = "Quarantine Date"
        Me.QuarantineDate.Name = "QuarantineDate"
        Me.QuarantineDate.ReadOnly = True
        Me.QuarantineDate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.QuarantineDate.Width = 70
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
        Me.Active.Width = 60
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
        Me.LOGID.Visible = False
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
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Createdttm"
        Me.DataGridViewTextBoxColumn1.HeaderText = "History Date"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 130
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "ExceptionAction"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Action"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 80
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "SerialNo"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Benefit Number"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 8
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.Width = 70
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "ExceptionReason"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Exception Reason"
        Me.DataGridViewTextBoxColumn4.MaxInputLength = 135
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn4.Width = 270
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "STAMPNUMBER"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Stamp Number"
        Me.DataGridViewTextBoxColumn5.MaxInputLength = 7
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn5.Width = 60
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "PaidDate"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Paid Date"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn6.Width = 75
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "ArchivedCREATEDTTM"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Quarantine Date"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn7.Width = 80
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "REAPPLYIND"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Reapply"
        Me.DataGridViewTextBoxColumn8.MaxInputLength = 1
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn8.Width = 55
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "BankFileName"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Banking File"
        Me.DataGridViewTextBoxColumn9.MaxInputLength = 50
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn9.Width = 200
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "RedeemedAmt"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Redeemed Amt"
        Me.DataGridViewTextBoxColumn10.MaxInputLength = 50
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn10.Visible = False
        Me.DataGridViewTextBoxColumn10.Width = 200
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "LOGID"
        Me.DataGridViewTextBoxColumn11.HeaderText = "LOGID"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "PROGRAMCODE"
        Me.DataGridViewTextBoxColumn12.HeaderText = "PROGRAMCODE"
        Me.DataGridViewTextBoxColumn12.MaxInputLength = 1
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "PROGRAMCODE"
        Me.DataGridViewTextBoxColumn13.HeaderText = "PROGRAMCODE"
        Me.DataGridViewTextBoxColumn13.MaxInputLength = 1
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'frmBankingExceptionHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(1014, 589)
        Me.Controls.Add(Me.btnExportToExcel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpFinancialAccountsList)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1030, 627)
        Me.Name = "frmBankingExceptionHistory"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Exception History"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.grpFinancialAccountsList.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnExportToExcel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpFinancialAccountsList As System.Windows.Forms.GroupBox
    Friend WithEvents cboAction As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cboExceptionReason As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBenefitNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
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
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HistoryDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Action As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExceptionReason As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STAMPNUMBER As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaidDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuarantineDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents REAPPLYIND As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Active As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankFileName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RedeemedAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LOGID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PROGRAMCODE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents drPaidDateRange As WIC.Windows.Common.DateRange
    Friend WithEvents drQuarDateRange As WIC.Windows.Common.DateRange
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
