<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTTransactionHistory
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEBTTransactionHistory))
        DateButton1 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.dgvTransactions = New System.Windows.Forms.DataGridView
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblCardHolder = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblHHID = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnViewDetails = New System.Windows.Forms.Button
        Me.uccStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.uccEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbBoth = New System.Windows.Forms.RadioButton
        Me.rbRedemptionActivity = New System.Windows.Forms.RadioButton
        Me.rbBenefitActivity = New System.Windows.Forms.RadioButton
        Me.btnSearch = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTransactionType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTransactionCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colIssuanceNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColRedemption = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colBenefitDates = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgvTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvTransactions
        '
        Me.dgvTransactions.AllowUserToAddRows = False
        Me.dgvTransactions.AllowUserToDeleteRows = False
        Me.dgvTransactions.AllowUserToResizeRows = False
        Me.dgvTransactions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvTransactions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTransactions.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDate, Me.colTime, Me.colTransactionType, Me.colTransactionCode, Me.colIssuanceNumber, Me.ColRedemption, Me.colBenefitDates})
        Me.dgvTransactions.Location = New System.Drawing.Point(7, 16)
        Me.dgvTransactions.Name = "dgvTransactions"
        Me.dgvTransactions.ReadOnly = True
        Me.dgvTransactions.RowHeadersVisible = False
        Me.dgvTransactions.RowTemplate.ReadOnly = True
        Me.dgvTransactions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTransactions.Size = New System.Drawing.Size(682, 173)
        Me.dgvTransactions.StandardTab = True
        Me.dgvTransactions.TabIndex = 2
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(626, 322)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        '
        'lblCardHolder
        '
        Me.lblCardHolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCardHolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCardHolder.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCardHolder.Location = New System.Drawing.Point(121, 47)
        Me.lblCardHolder.Name = "lblCardHolder"
        Me.lblCardHolder.Size = New System.Drawing.Size(436, 23)
        Me.lblCardHolder.TabIndex = 15
        Me.lblCardHolder.Text = "EBT Cardholder"
        Me.lblCardHolder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 23)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Primary Cardholder"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHHID
        '
        Me.lblHHID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHHID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHHID.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHHID.Location = New System.Drawing.Point(121, 18)
        Me.lblHHID.Name = "lblHHID"
        Me.lblHHID.Size = New System.Drawing.Size(436, 23)
        Me.lblHHID.TabIndex = 13
        Me.lblHHID.Text = "EBT Household ID"
        Me.lblHHID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 23)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Household ID"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(103, 94)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 17)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Start Date"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(264, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 17)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "End Date"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnViewDetails
        '
        Me.btnViewDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnViewDetails.Location = New System.Drawing.Point(19, 322)
        Me.btnViewDetails.Name = "btnViewDetails"
        Me.btnViewDetails.Size = New System.Drawing.Size(75, 23)
        Me.btnViewDetails.TabIndex = 5
        Me.btnViewDetails.Text = "View Details"
        Me.btnViewDetails.UseVisualStyleBackColor = True
        '
        'uccStartDate
        '
        Me.uccStartDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccStartDate.DateButtons.Add(DateButton2)
        Me.uccStartDate.Format = "MM/dd/yyyy"
        Me.uccStartDate.Location = New System.Drawing.Point(172, 93)
        Me.uccStartDate.Name = "uccStartDate"
        Me.uccStartDate.NonAutoSizeHeight = 23
        Me.uccStartDate.NullDateLabel = ""
        Me.uccStartDate.Size = New System.Drawing.Size(86, 21)
        Me.uccStartDate.TabIndex = 0
        Me.uccStartDate.Tag = "Start Date"
        Me.uccStartDate.Value = resources.GetObject("uccStartDate.Value")
        '
        'uccEndDate
        '
        Me.uccEndDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEndDate.DateButtons.Add(DateButton1)
        Me.uccEndDate.Format = "MM/dd/yyyy"
        Me.uccEndDate.Location = New System.Drawing.Point(333, 93)
        Me.uccEndDate.Name = "uccEndDate"
        Me.uccEndDate.NonAutoSizeHeight = 23
        Me.uccEndDate.NullDateLabel = ""
        Me.uccEndDate.Size = New System.Drawing.Size(86, 21)
        Me.uccEndDate.TabIndex = 1
        Me.uccEndDate.Tag = "End Date"
        Me.uccEndDate.Value = resources.GetObject("uccEndDate.Value")
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.rbBoth)
        Me.GroupBox1.Controls.Add(Me.rbRedemptionActivity)
        Me.GroupBox1.Controls.Add(Me.rbBenefitActivity)
        Me.GroupBox1.Location = New System.Drawing.Point(564, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(144, 82)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Transaction Type"
        '
        'rbBoth
        '
        Me.rbBoth.AutoSize = True
        Me.rbBoth.Checked = True
        Me.rbBoth.Location = New System.Drawing.Point(11, 56)
        Me.rbBoth.Name = "rbBoth"
        Me.rbBoth.Size = New System.Drawing.Size(47, 17)
        Me.rbBoth.TabIndex = 2
        Me.rbBoth.TabStop = True
        Me.rbBoth.Text = "Both"
        Me.rbBoth.UseVisualStyleBackColor = True
        '
        'rbRedemptionActivity
        '
        Me.rbRedemptionActivity.AutoSize = True
        Me.rbRedemptionActivity.Location = New System.Drawing.Point(11, 37)
        Me.rbRedemptionActivity.Name = "rbRedemptionActivity"
        Me.rbRedemptionActivity.Size = New System.Drawing.Size(119, 17)
        Me.rbRedemptionActivity.TabIndex = 1
        Me.rbRedemptionActivity.Text = "Redemption Activity"
        Me.rbRedemptionActivity.UseVisualStyleBackColor = True
        '
        'rbBenefitActivity
        '
        Me.rbBenefitActivity.AutoSize = True
        Me.rbBenefitActivity.Location = New System.Drawing.Point(11, 19)
        Me.rbBenefitActivity.Name = "rbBenefitActivity"
        Me.rbBenefitActivity.Size = New System.Drawing.Size(95, 17)
        Me.rbBenefitActivity.TabIndex = 0
        Me.rbBenefitActivity.Text = "Benefit Activity"
        Me.rbBenefitActivity.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(441, 92)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "Search"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.dgvTransactions)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 118)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(696, 195)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Transaction History"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "TransactionDate"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "TransactionTime"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Time"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "TransactionDescription"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Transaction Type"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 300
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 300
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "TransactionCode"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Type ID"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "IssuanceNumber"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Issuance Number"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 115
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "IsRedemption"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Redemption"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.ReadOnly = True
        Me.DataGridViewCheckBoxColumn1.Visible = False
        '
        'colDate
        '
        Me.colDate.DataPropertyName = "TransactionDate"
        Me.colDate.HeaderText = "Date"
        Me.colDate.MinimumWidth = 100
        Me.colDate.Name = "colDate"
        Me.colDate.ReadOnly = True
        '
        'colTime
        '
        Me.colTime.DataPropertyName = "TransactionTime"
        Me.colTime.HeaderText = "Time"
        Me.colTime.MinimumWidth = 100
        Me.colTime.Name = "colTime"
        Me.colTime.ReadOnly = True
        '
        'colTransactionType
        '
        Me.colTransactionType.DataPropertyName = "TransactionDescription"
        Me.colTransactionType.HeaderText = "Transaction Type"
        Me.colTransactionType.MinimumWidth = 150
        Me.colTransactionType.Name = "colTransactionType"
        Me.colTransactionType.ReadOnly = True
        Me.colTransactionType.Width = 200
        '
        'colTransactionCode
        '
        Me.colTransactionCode.DataPropertyName = "TransactionCode"
        Me.colTransactionCode.HeaderText = "Type ID"
        Me.colTransactionCode.MinimumWidth = 100
        Me.colTransactionCode.Name = "colTransactionCode"
        Me.colTransactionCode.ReadOnly = True
        Me.colTransactionCode.Visible = False
        '
        'colIssuanceNumber
        '
        Me.colIssuanceNumber.DataPropertyName = "IssuanceNumber"
        Me.colIssuanceNumber.HeaderText = "Issuance Number"
        Me.colIssuanceNumber.MinimumWidth = 100
        Me.colIssuanceNumber.Name = "colIssuanceNumber"
        Me.colIssuanceNumber.ReadOnly = True
        Me.colIssuanceNumber.Visible = False
        Me.colIssuanceNumber.Width = 115
        '
        'ColRedemption
        '
        Me.ColRedemption.DataPropertyName = "IsRedemption"
        Me.ColRedemption.HeaderText = "Redemption"
        Me.ColRedemption.Name = "ColRedemption"
        Me.ColRedemption.ReadOnly = True
        Me.ColRedemption.Visible = False
        '
        'colBenefitDates
        '
        Me.colBenefitDates.DataPropertyName = "BenefitDates"
        Me.colBenefitDates.HeaderText = "Benefit Dates"
        Me.colBenefitDates.MinimumWidth = 100
        Me.colBenefitDates.Name = "colBenefitDates"
        Me.colBenefitDates.ReadOnly = True
        Me.colBenefitDates.Width = 250
        '
        'frmEBTTransactionHistory
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(719, 354)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.uccEndDate)
        Me.Controls.Add(Me.uccStartDate)
        Me.Controls.Add(Me.btnViewDetails)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblCardHolder)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblHHID)
        Me.Controls.Add(Me.Label6)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(727, 381)
        Me.Name = "frmEBTTransactionHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "EBT Transaction History"
        CType(Me.dgvTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvTransactions As System.Windows.Forms.DataGridView
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblCardHolder As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblHHID As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnViewDetails As System.Windows.Forms.Button
    Friend WithEvents uccStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbBoth As System.Windows.Forms.RadioButton
    Friend WithEvents rbRedemptionActivity As System.Windows.Forms.RadioButton
    Friend WithEvents rbBenefitActivity As System.Windows.Forms.RadioButton
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTransactionType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTransactionCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIssuanceNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRedemption As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colBenefitDates As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
