<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchIssueHistory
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnVoidEntireBatch = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.colBatchIssueID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colIssueDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colIssuedBy = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNumberOfChecks = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAgencyID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colClinicID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colVoidedDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colVoidedUser = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colVoidReason = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colVoidReasonDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCreateUserID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCreateDttm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colModifyUserID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colModifyDttm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colxVoidedDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colxIssueDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.umeHouseholdID = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeStateWicID = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboClinic = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboAgency = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.radRange = New System.Windows.Forms.RadioButton
        Me.radDateAll = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.drIssueDateRange = New WIC.Windows.Common.DateRange
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboVoidStatus = New System.Windows.Forms.ComboBox
        Me.lblVoidStatus = New System.Windows.Forms.Label
        Me.txtBatchID = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnBatchDetails = New System.Windows.Forms.Button
        Me.btnUnlock = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnReprint = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnVoidEntireBatch
        '
        Me.btnVoidEntireBatch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnVoidEntireBatch.Location = New System.Drawing.Point(239, 605)
        Me.btnVoidEntireBatch.Name = "btnVoidEntireBatch"
        Me.btnVoidEntireBatch.Size = New System.Drawing.Size(169, 23)
        Me.btnVoidEntireBatch.TabIndex = 4
        Me.btnVoidEntireBatch.Text = "&Void Entire Batch"
        Me.btnVoidEntireBatch.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.DGV)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 165)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Size = New System.Drawing.Size(968, 423)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Batches"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colBatchIssueID, Me.colIssueDate, Me.colIssuedBy, Me.colNumberOfChecks, Me.colAgencyID, Me.colClinicID, Me.colVoidedDate, Me.colVoidedUser, Me.colVoidReason, Me.colVoidReasonDesc, Me.colCreateUserID, Me.colCreateDttm, Me.colModifyUserID, Me.colModifyDttm, Me.colxVoidedDate, Me.colxIssueDate})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(6, 19)
        Me.DGV.Margin = New System.Windows.Forms.Padding(6)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RowHeadersVisible = False
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(956, 398)
        Me.DGV.StandardTab = True
        Me.DGV.TabIndex = 0
        '
        'colBatchIssueID
        '
        Me.colBatchIssueID.DataPropertyName = "BatchIssueID"
        Me.colBatchIssueID.HeaderText = "Batch ID"
        Me.colBatchIssueID.Name = "colBatchIssueID"
        Me.colBatchIssueID.Width = 75
        '
        'colIssueDate
        '
        Me.colIssueDate.DataPropertyName = "dtIssueDate"
        DataGridViewCellStyle19.Format = "MM/dd/yyyy"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.colIssueDate.DefaultCellStyle = DataGridViewCellStyle19
        Me.colIssueDate.HeaderText = "Issue Date"
        Me.colIssueDate.Name = "colIssueDate"
        '
        'colIssuedBy
        '
        Me.colIssuedBy.DataPropertyName = "IssuedBy"
        Me.colIssuedBy.HeaderText = "Issued by"
        Me.colIssuedBy.Name = "colIssuedBy"
        '
        'colNumberOfChecks
        '
        Me.colNumberOfChecks.DataPropertyName = "NumberOfChecks"
        Me.colNumberOfChecks.HeaderText = "Number of Checks"
        Me.colNumberOfChecks.Name = "colNumberOfChecks"
        '
        'colAgencyID
        '
        Me.colAgencyID.DataPropertyName = "AgencyID"
        Me.colAgencyID.HeaderText = "Agency ID"
        Me.colAgencyID.Name = "colAgencyID"
        Me.colAgencyID.Width = 85
        '
        'colClinicID
        '
        Me.colClinicID.DataPropertyName = "ClinicID"
        Me.colClinicID.HeaderText = "Clinic ID"
        Me.colClinicID.Name = "colClinicID"
        Me.colClinicID.Width = 75
        '
        'colVoidedDate
        '
        Me.colVoidedDate.DataPropertyName = "dtVoidedDate"
        DataGridViewCellStyle20.Format = "MM/dd/yyyy"
        Me.colVoidedDate.DefaultCellStyle = DataGridViewCellStyle20
        Me.colVoidedDate.HeaderText = "Voided Date"
        Me.colVoidedDate.Name = "colVoidedDate"
        Me.colVoidedDate.Width = 95
        '
        'colVoidedUser
        '
        Me.colVoidedUser.DataPropertyName = "VoidedUser"
        Me.colVoidedUser.HeaderText = "Voided User"
        Me.colVoidedUser.Name = "colVoidedUser"
        '
        'colVoidReason
        '
        Me.colVoidReason.HeaderText = "Void Reason Id"
        Me.colVoidReason.Name = "colVoidReason"
        Me.colVoidReason.Visible = False
        Me.colVoidReason.Width = 150
        '
        'colVoidReasonDesc
        '
        Me.colVoidReasonDesc.DataPropertyName = "VoidReasonDesc"
        Me.colVoidReasonDesc.HeaderText = "Void Reason"
        Me.colVoidReasonDesc.Name = "colVoidReasonDesc"
        Me.colVoidReasonDesc.Width = 200
        '
        'colCreateUserID
        '
        Me.colCreateUserID.DataPropertyName = "CreateUserID"
        Me.colCreateUserID.HeaderText = "CreateUserID"
        Me.colCreateUserID.Name = "colCreateUserID"
        Me.colCreateUserID.Visible = False
        '
        'colCreateDttm
        '
        Me.colCreateDttm.DataPropertyName = "CreateDttm"
        Me.colCreateDttm.HeaderText = "CreateDttm"
        Me.colCreateDttm.Name = "colCreateDttm"
        Me.colCreateDttm.Visible = False
        Me.colCreateDttm.Width = 70
        '
        'colModifyUserID
        '
        Me.colModifyUserID.DataPropertyName = "ModifyUserID"
        Me.colModifyUserID.HeaderText = "ModifyUserID"
        Me.colModifyUserID.Name = "colModifyUserID"
        Me.colModifyUserID.Visible = False
        '
        'colModifyDttm
        '
        Me.colModifyDttm.DataPropertyName = "ModifyDttm"
        Me.colModifyDttm.HeaderText = "ModifyDttm"
        Me.colModifyDttm.Name = "colModifyDttm"
        Me.colModifyDttm.Visible = False
        Me.colModifyDttm.Width = 70
        '
        'colxVoidedDate
        '
        Me.colxVoidedDate.DataPropertyName = "VoidedDate"
        Me.colxVoidedDate.HeaderText = "xVoidedDate"
        Me.colxVoidedDate.Name = "colxVoidedDate"
        Me.colxVoidedDate.Visible = False
        '
        'colxIssueDate
        '
        Me.colxIssueDate.DataPropertyName = "IssueDate"
        Me.colxIssueDate.HeaderText = "xIssueDate"
        Me.colxIssueDate.Name = "colxIssueDate"
        Me.colxIssueDate.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "State WIC ID"
        '
        'umeHouseholdID
        '
        Appearance120.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance120.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeHouseholdID.Appearance = Appearance120
        Me.umeHouseholdID.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeHouseholdID.InputMask = ">aaaaaaaa"
        Me.umeHouseholdID.Location = New System.Drawing.Point(317, 53)
        Me.umeHouseholdID.Name = "umeHouseholdID"
        Me.umeHouseholdID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeHouseholdID.Size = New System.Drawing.Size(101, 20)
        Me.umeHouseholdID.TabIndex = 7
        Me.umeHouseholdID.Tag = "HouseholdId"
        '
        'umeStateWicID
        '
        Appearance121.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance121.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeStateWicID.Appearance = Appearance121
        Me.umeStateWicID.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeStateWicID.InputMask = ">aaaaaaaa"
        Me.umeStateWicID.Location = New System.Drawing.Point(98, 54)
        Me.umeStateWicID.Name = "umeStateWicID"
        Me.umeStateWicID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeStateWicID.Size = New System.Drawing.Size(104, 20)
        Me.umeStateWicID.TabIndex = 3
        Me.umeStateWicID.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeStateWicID.Tag = "StateWicId"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(239, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Household ID"
        '
        'cboClinic
        '
        Me.cboClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClinic.FormattingEnabled = True
        Me.cboClinic.Location = New System.Drawing.Point(621, 53)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(299, 21)
        Me.cboClinic.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(572, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Clinic"
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.FormattingEnabled = True
        Me.cboAgency.Location = New System.Drawing.Point(621, 22)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(299, 21)
        Me.cboAgency.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(572, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Agency"
        '
        'radRange
        '
        Me.radRange.Checked = True
        Me.radRange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radRange.Location = New System.Drawing.Point(61, 18)
        Me.radRange.Name = "radRange"
        Me.radRange.Size = New System.Drawing.Size(52, 24)
        Me.radRange.TabIndex = 1
        Me.radRange.TabStop = True
        Me.radRange.Text = "Range"
        '
        'radDateAll
        '
        Me.radDateAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radDateAll.Location = New System.Drawing.Point(17, 18)
        Me.radDateAll.Name = "radDateAll"
        Me.radDateAll.Size = New System.Drawing.Size(36, 24)
        Me.radDateAll.TabIndex = 0
        Me.radDateAll.Text = "All"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.drIssueDateRange)
        Me.GroupBox3.Controls.Add(Me.radRange)
        Me.GroupBox3.Controls.Add(Me.radDateAll)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 80)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(421, 61)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Issued Date"
        '
        'drIssueDateRange
        '
        Me.drIssueDateRange.AutoSize = True
        Me.drIssueDateRange.EndDate = ""
        Me.drIssueDateRange.Location = New System.Drawing.Point(135, 18)
        Me.drIssueDateRange.Name = "drIssueDateRange"
        Me.drIssueDateRange.RequiredBothIfEitherEntered = False
        Me.drIssueDateRange.RequiredEndValueIs = WIC.Windows.Common.DateRange.DateValueRequirement.Required
        Me.drIssueDateRange.RequiredStartValueIs = WIC.Windows.Common.DateRange.DateValueRequirement.Required
        Me.drIssueDateRange.Size = New System.Drawing.Size(277, 27)
        Me.drIssueDateRange.StartDate = ""
        Me.drIssueDateRange.TabIndex = 2
        Me.drIssueDateRange.Tag = "DateRange"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cboVoidStatus)
        Me.GroupBox2.Controls.Add(Me.lblVoidStatus)
        Me.GroupBox2.Controls.Add(Me.txtBatchID)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.btnSearch)
        Me.GroupBox2.Controls.Add(Me.cboClinic)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.umeStateWicID)
        Me.GroupBox2.Controls.Add(Me.cboAgency)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.umeHouseholdID)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(9, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(965, 147)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search Criteria"
        '
        'cboVoidStatus
        '
        Me.cboVoidStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVoidStatus.DropDownWidth = 80
        Me.cboVoidStatus.FormattingEnabled = True
        Me.cboVoidStatus.Location = New System.Drawing.Point(317, 23)
        Me.cboVoidStatus.Name = "cboVoidStatus"
        Me.cboVoidStatus.Size = New System.Drawing.Size(121, 21)
        Me.cboVoidStatus.TabIndex = 5
        '
        'lblVoidStatus
        '
        Me.lblVoidStatus.AutoSize = True
        Me.lblVoidStatus.Location = New System.Drawing.Point(239, 26)
        Me.lblVoidStatus.Name = "lblVoidStatus"
        Me.lblVoidStatus.Size = New System.Drawing.Size(61, 13)
        Me.lblVoidStatus.TabIndex = 4
        Me.lblVoidStatus.Text = "Void Status"
        '
        'txtBatchID
        '
        Me.txtBatchID.Location = New System.Drawing.Point(78, 23)
        Me.txtBatchID.Name = "txtBatchID"
        Me.txtBatchID.Size = New System.Drawing.Size(124, 20)
        Me.txtBatchID.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Batch ID"
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(807, 110)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 13
        Me.btnSearch.Text = "&Search"
        '
        'btnBatchDetails
        '
        Me.btnBatchDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBatchDetails.Location = New System.Drawing.Point(118, 605)
        Me.btnBatchDetails.Name = "btnBatchDetails"
        Me.btnBatchDetails.Size = New System.Drawing.Size(93, 52)
        Me.btnBatchDetails.TabIndex = 3
        Me.btnBatchDetails.Text = "&Batch Details"
        Me.btnBatchDetails.UseVisualStyleBackColor = True
        '
        'btnUnlock
        '
        Me.btnUnlock.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUnlock.Location = New System.Drawing.Point(239, 632)
        Me.btnUnlock.Name = "btnUnlock"
        Me.btnUnlock.Size = New System.Drawing.Size(169, 23)
        Me.btnUnlock.TabIndex = 5
        Me.btnUnlock.Text = "&Unlock Locked Households"
        Me.btnUnlock.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(863, 626)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Location = New System.Drawing.Point(15, 605)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 52)
        Me.btnExport.TabIndex = 2
        Me.btnExport.Text = "&Export to Excel"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnReprint
        '
        Me.btnReprint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnReprint.AutoSize = True
        Me.btnReprint.Location = New System.Drawing.Point(414, 605)
        Me.btnReprint.Name = "btnReprint"
        Me.btnReprint.Size = New System.Drawing.Size(169, 23)
        Me.btnReprint.TabIndex = 6
        Me.btnReprint.Text = "&Reprint Entire Batch"
        Me.btnReprint.UseVisualStyleBackColor = True
        '
        'frmBatchIssueHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(980, 669)
        Me.Controls.Add(Me.btnReprint)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnUnlock)
        Me.Controls.Add(Me.btnBatchDetails)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnVoidEntireBatch)
        Me.MinimumSize = New System.Drawing.Size(990, 700)
        Me.Name = "frmBatchIssueHistory"
        Me.Text = "Batch Issue History"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnVoidEntireBatch As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents umeHouseholdID As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeStateWicID As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboAgency As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents radRange As System.Windows.Forms.RadioButton
    Friend WithEvents radDateAll As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents drIssueDateRange As WIC.Windows.Common.DateRange
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnBatchDetails As System.Windows.Forms.Button
    Friend WithEvents btnUnlock As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents txtBatchID As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnReprint As System.Windows.Forms.Button
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents cboVoidStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblVoidStatus As System.Windows.Forms.Label
    Friend WithEvents colBatchIssueID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIssueDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIssuedBy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNumberOfChecks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAgencyID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClinicID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVoidedDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVoidedUser As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVoidReason As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVoidReasonDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCreateUserID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCreateDttm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModifyUserID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModifyDttm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colxVoidedDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colxIssueDate As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
