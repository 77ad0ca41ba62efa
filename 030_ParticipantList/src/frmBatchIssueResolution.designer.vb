Partial Class frmBatchIssueResolution
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.btnSearch = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblRecordsCheckedValue = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblRecordsCountValue = New System.Windows.Forms.Label
        Me.lblRecordsCount = New System.Windows.Forms.Label
        Me.grpDebug = New System.Windows.Forms.GroupBox
        Me.btnRecalculate = New System.Windows.Forms.Button
        Me.txtSql = New System.Windows.Forms.TextBox
        Me.btnSaveErrors = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnCheckErrors = New System.Windows.Forms.Button
        Me.txtdebugHouseholdID = New System.Windows.Forms.TextBox
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lbTerminationReason = New System.Windows.Forms.ListBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.lblTermReasons = New System.Windows.Forms.Label
        Me.cboIssuanceType = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboCity = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboClinic = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboAgency = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnResolveErrors = New System.Windows.Forms.Button
        Me.btnIssueBenefits = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.chkSelectAll = New System.Windows.Forms.CheckBox
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.cmnuDGV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuDGV_CheckAbove = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuDGV_UncheckAbove = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuDGV_CheckBelow = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuDGV_UncheckBelow = New System.Windows.Forms.ToolStripMenuItem
        Me.txtErrors2 = New System.Windows.Forms.TextBox
        Me.txtErrors = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.tmrRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewComboBoxColumn1 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewComboBoxColumn2 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewComboBoxColumn3 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewComboBoxColumn4 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewComboBoxColumn5 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewComboBoxColumn6 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewComboBoxColumn7 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colRowNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colIsSelected = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colStateWicId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colHouseHoldId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLastName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colFirstName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMiddleInitial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColIsBatch = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.colAgencyID = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.colClinic = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDOB = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLastLdtu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCategory = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.colCertEndDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMidCertDueDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colIssuanceFrequency = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.colLastNutEdu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLastAnthrop = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLastBloodWork = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colIsTermed = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.colReady = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.colIssues = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colIssues2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCertStartDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colClinicID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCertificationID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCertTermReason = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTermReasonText = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1.SuspendLayout()
        Me.grpDebug.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmnuDGV.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(845, 69)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 51)
        Me.btnSearch.TabIndex = 8
        Me.btnSearch.Text = "&Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblRecordsCheckedValue)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.lblRecordsCountValue)
        Me.GroupBox1.Controls.Add(Me.lblRecordsCount)
        Me.GroupBox1.Controls.Add(Me.grpDebug)
        Me.GroupBox1.Controls.Add(Me.cboStatus)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.lbTerminationReason)
        Me.GroupBox1.Controls.Add(Me.btnClear)
        Me.GroupBox1.Controls.Add(Me.lblTermReasons)
        Me.GroupBox1.Controls.Add(Me.cboIssuanceType)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cboCity)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cboClinic)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cboAgency)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(933, 149)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lblRecordsCheckedValue
        '
        Me.lblRecordsCheckedValue.AutoSize = True
        Me.lblRecordsCheckedValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblRecordsCheckedValue.Location = New System.Drawing.Point(481, 97)
        Me.lblRecordsCheckedValue.Name = "lblRecordsCheckedValue"
        Me.lblRecordsCheckedValue.Size = New System.Drawing.Size(25, 13)
        Me.lblRecordsCheckedValue.TabIndex = 27
        Me.lblRecordsCheckedValue.Text = "000"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(371, 97)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 13)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "# Records Checked"
        '
        'lblRecordsCountValue
        '
        Me.lblRecordsCountValue.AutoSize = True
        Me.lblRecordsCountValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblRecordsCountValue.Location = New System.Drawing.Point(481, 112)
        Me.lblRecordsCountValue.Name = "lblRecordsCountValue"
        Me.lblRecordsCountValue.Size = New System.Drawing.Size(25, 13)
        Me.lblRecordsCountValue.TabIndex = 25
        Me.lblRecordsCountValue.Text = "000"
        '
        'lblRecordsCount
        '
        Me.lblRecordsCount.AutoSize = True
        Me.lblRecordsCount.Location = New System.Drawing.Point(371, 112)
        Me.lblRecordsCount.Name = "lblRecordsCount"
        Me.lblRecordsCount.Size = New System.Drawing.Size(104, 13)
        Me.lblRecordsCount.TabIndex = 24
        Me.lblRecordsCount.Text = "# Records Returned"
        '
        'grpDebug
        '
        Me.grpDebug.BackColor = System.Drawing.Color.HotPink
        Me.grpDebug.Controls.Add(Me.btnRecalculate)
        Me.grpDebug.Controls.Add(Me.txtSql)
        Me.grpDebug.Controls.Add(Me.btnSaveErrors)
        Me.grpDebug.Controls.Add(Me.Label10)
        Me.grpDebug.Controls.Add(Me.btnCheckErrors)
        Me.grpDebug.Controls.Add(Me.txtdebugHouseholdID)
        Me.grpDebug.Location = New System.Drawing.Point(1043, 19)
        Me.grpDebug.Name = "grpDebug"
        Me.grpDebug.Size = New System.Drawing.Size(294, 124)
        Me.grpDebug.TabIndex = 23
        Me.grpDebug.TabStop = False
        Me.grpDebug.Text = "Debugging"
        '
        'btnRecalculate
        '
        Me.btnRecalculate.Location = New System.Drawing.Point(103, 16)
        Me.btnRecalculate.Name = "btnRecalculate"
        Me.btnRecalculate.Size = New System.Drawing.Size(75, 23)
        Me.btnRecalculate.TabIndex = 67
        Me.btnRecalculate.TabStop = False
        Me.btnRecalculate.Text = "Recalc"
        Me.btnRecalculate.UseVisualStyleBackColor = True
        '
        'txtSql
        '
        Me.txtSql.Location = New System.Drawing.Point(215, 22)
        Me.txtSql.Multiline = True
        Me.txtSql.Name = "txtSql"
        Me.txtSql.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSql.Size = New System.Drawing.Size(73, 88)
        Me.txtSql.TabIndex = 66
        Me.txtSql.TabStop = False
        '
        'btnSaveErrors
        '
        Me.btnSaveErrors.Location = New System.Drawing.Point(6, 99)
        Me.btnSaveErrors.Name = "btnSaveErrors"
        Me.btnSaveErrors.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveErrors.TabIndex = 24
        Me.btnSaveErrors.TabStop = False
        Me.btnSaveErrors.Text = "Save Errors"
        Me.btnSaveErrors.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(19, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 64
        Me.Label10.Text = "HouseHoldId"
        '
        'btnCheckErrors
        '
        Me.btnCheckErrors.Location = New System.Drawing.Point(22, 15)
        Me.btnCheckErrors.Name = "btnCheckErrors"
        Me.btnCheckErrors.Size = New System.Drawing.Size(75, 23)
        Me.btnCheckErrors.TabIndex = 18
        Me.btnCheckErrors.TabStop = False
        Me.btnCheckErrors.Text = "btnCheckErrors"
        Me.btnCheckErrors.UseVisualStyleBackColor = True
        '
        'txtdebugHouseholdID
        '
        Me.txtdebugHouseholdID.Location = New System.Drawing.Point(104, 40)
        Me.txtdebugHouseholdID.Name = "txtdebugHouseholdID"
        Me.txtdebugHouseholdID.Size = New System.Drawing.Size(84, 20)
        Me.txtdebugHouseholdID.TabIndex = 22
        Me.txtdebugHouseholdID.TabStop = False
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.DropDownWidth = 80
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Location = New System.Drawing.Point(269, 104)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(95, 21)
        Me.cboStatus.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(185, 107)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Ready to Issue"
        '
        'lbTerminationReason
        '
        Me.lbTerminationReason.FormattingEnabled = True
        Me.lbTerminationReason.Location = New System.Drawing.Point(534, 34)
        Me.lbTerminationReason.Name = "lbTerminationReason"
        Me.lbTerminationReason.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lbTerminationReason.Size = New System.Drawing.Size(300, 95)
        Me.lbTerminationReason.TabIndex = 6
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(845, 30)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 33)
        Me.btnClear.TabIndex = 7
        Me.btnClear.Text = "&Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'lblTermReasons
        '
        Me.lblTermReasons.AutoSize = True
        Me.lblTermReasons.Location = New System.Drawing.Point(531, 16)
        Me.lblTermReasons.Name = "lblTermReasons"
        Me.lblTermReasons.Size = New System.Drawing.Size(102, 13)
        Me.lblTermReasons.TabIndex = 16
        Me.lblTermReasons.Text = "Termination Reason"
        '
        'cboIssuanceType
        '
        Me.cboIssuanceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIssuanceType.FormattingEnabled = True
        Me.cboIssuanceType.Location = New System.Drawing.Point(99, 104)
        Me.cboIssuanceType.Name = "cboIssuanceType"
        Me.cboIssuanceType.Size = New System.Drawing.Size(80, 21)
        Me.cboIssuanceType.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Issuance Type"
        '
        'cboCity
        '
        Me.cboCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCity.FormattingEnabled = True
        Me.cboCity.Location = New System.Drawing.Point(65, 73)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(299, 21)
        Me.cboCity.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "City"
        '
        'cboClinic
        '
        Me.cboClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClinic.FormattingEnabled = True
        Me.cboClinic.Location = New System.Drawing.Point(65, 46)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(299, 21)
        Me.cboClinic.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Clinic"
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.FormattingEnabled = True
        Me.cboAgency.Location = New System.Drawing.Point(65, 19)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(299, 21)
        Me.cboAgency.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Agency"
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Location = New System.Drawing.Point(9, 360)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 47)
        Me.btnExport.TabIndex = 1
        Me.btnExport.Text = "&Export to Excel"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnResolveErrors
        '
        Me.btnResolveErrors.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnResolveErrors.Location = New System.Drawing.Point(90, 360)
        Me.btnResolveErrors.Name = "btnResolveErrors"
        Me.btnResolveErrors.Size = New System.Drawing.Size(75, 47)
        Me.btnResolveErrors.TabIndex = 2
        Me.btnResolveErrors.Text = "&Open Participant Folder"
        Me.btnResolveErrors.UseVisualStyleBackColor = True
        '
        'btnIssueBenefits
        '
        Me.btnIssueBenefits.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIssueBenefits.Location = New System.Drawing.Point(734, 360)
        Me.btnIssueBenefits.Name = "btnIssueBenefits"
        Me.btnIssueBenefits.Size = New System.Drawing.Size(113, 47)
        Me.btnIssueBenefits.TabIndex = 4
        Me.btnIssueBenefits.Text = "&Issue to Checked Participants"
        Me.btnIssueBenefits.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnClose)
        Me.GroupBox2.Controls.Add(Me.btnIssueBenefits)
        Me.GroupBox2.Controls.Add(Me.btnExport)
        Me.GroupBox2.Controls.Add(Me.btnResolveErrors)
        Me.GroupBox2.Controls.Add(Me.SplitContainer1)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 167)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(933, 413)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(853, 360)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 47)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(9, 19)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkSelectAll)
        Me.SplitContainer1.Panel1.Controls.Add(Me.DGV)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtErrors2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtErrors)
        Me.SplitContainer1.Size = New System.Drawing.Size(918, 335)
        Me.SplitContainer1.SplitterDistance = 241
        Me.SplitContainer1.TabIndex = 0
        '
        'chkSelectAll
        '
        Me.chkSelectAll.AutoSize = True
        Me.chkSelectAll.Location = New System.Drawing.Point(69, 13)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.Size = New System.Drawing.Size(15, 14)
        Me.chkSelectAll.TabIndex = 0
        Me.chkSelectAll.UseVisualStyleBackColor = True
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colRowNumber, Me.colIsSelected, Me.colStateWicId, Me.colHouseHoldId, Me.colLastName, Me.colFirstName, Me.colMiddleInitial, Me.ColIsBatch, Me.colAgencyID, Me.colClinic, Me.colCity, Me.colDOB, Me.colLastLdtu, Me.colCategory, Me.colCertEndDate, Me.colMidCertDueDate, Me.colIssuanceFrequency, Me.colLastNutEdu, Me.colLastAnthrop, Me.colLastBloodWork, Me.colIsTermed, Me.colReady, Me.colIssues, Me.colIssues2, Me.colCertStartDate, Me.colClinicID, Me.colCertificationID, Me.colCertTermReason, Me.colTermReasonText})
        Me.DGV.ContextMenuStrip = Me.cmnuDGV
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle12
        Me.DGV.Location = New System.Drawing.Point(0, 0)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.Height = 24
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(914, 238)
        Me.DGV.StandardTab = True
        Me.DGV.TabIndex = 0
        '
        'cmnuDGV
        '
        Me.cmnuDGV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuDGV_CheckAbove, Me.cmnuDGV_UncheckAbove, Me.cmnuDGV_CheckBelow, Me.cmnuDGV_UncheckBelow})
        Me.cmnuDGV.Name = "cmnuDGV"
        Me.cmnuDGV.Size = New System.Drawing.Size(227, 92)
        '
        'cmnuDGV_CheckAbove
        '
        Me.cmnuDGV_CheckAbove.Name = "cmnuDGV_CheckAbove"
        Me.cmnuDGV_CheckAbove.Size = New System.Drawing.Size(226, 22)
        Me.cmnuDGV_CheckAbove.Text = "Check this row and above."
        '
        'cmnuDGV_UncheckAbove
        '
        Me.cmnuDGV_UncheckAbove.Name = "cmnuDGV_UncheckAbove"
        Me.cmnuDGV_UncheckAbove.Size = New System.Drawing.Size(226, 22)
        Me.cmnuDGV_UncheckAbove.Text = "Uncheck this row and above."
        '
        'cmnuDGV_CheckBelow
        '
        Me.cmnuDGV_CheckBelow.Name = "cmnuDGV_CheckBelow"
        Me.cmnuDGV_CheckBelow.Size = New System.Drawing.Size(226, 22)
        Me.cmnuDGV_CheckBelow.Text = "Check this row and below."
        '
        'cmnuDGV_UncheckBelow
        '
        Me.cmnuDGV_UncheckBelow.Name = "cmnuDGV_UncheckBelow"
        Me.cmnuDGV_UncheckBelow.Size = New System.Drawing.Size(226, 22)
        Me.cmnuDGV_UncheckBelow.Text = "Uncheck this row and below."
        '
        'txtErrors2
        '
        Me.txtErrors2.BackColor = System.Drawing.Color.HotPink
        Me.txtErrors2.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtErrors2.Location = New System.Drawing.Point(368, 0)
        Me.txtErrors2.Multiline = True
        Me.txtErrors2.Name = "txtErrors2"
        Me.txtErrors2.ReadOnly = True
        Me.txtErrors2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtErrors2.Size = New System.Drawing.Size(550, 90)
        Me.txtErrors2.TabIndex = 1
        Me.txtErrors2.TabStop = False
        '
        'txtErrors
        '
        Me.txtErrors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtErrors.Location = New System.Drawing.Point(0, 0)
        Me.txtErrors.Multiline = True
        Me.txtErrors.Name = "txtErrors"
        Me.txtErrors.ReadOnly = True
        Me.txtErrors.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtErrors.Size = New System.Drawing.Size(918, 90)
        Me.txtErrors.TabIndex = 0
        '
        'tmrRefresh
        '
        Me.tmrRefresh.Interval = 3000
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "StateWicId"
        Me.DataGridViewTextBoxColumn1.FillWeight = 70.0!
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "StateWicId"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 60
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "IsSelected"
        Me.DataGridViewCheckBoxColumn1.Frozen = True
        Me.DataGridViewCheckBoxColumn1.HeaderText = ""
        Me.DataGridViewCheckBoxColumn1.MinimumWidth = 30
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn1.Width = 30
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "HouseHoldId"
        Me.DataGridViewTextBoxColumn2.HeaderText = "HouseHoldId"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 70
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "LastName"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Last Name"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 70
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "FirstName"
        Me.DataGridViewTextBoxColumn4.HeaderText = "First Name"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 70
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "MiddleInitial"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Middle Initial"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 70
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 70
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "City"
        Me.DataGridViewTextBoxColumn6.HeaderText = "City"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 40
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 60
        '
        'DataGridViewComboBoxColumn1
        '
        Me.DataGridViewComboBoxColumn1.DataPropertyName = "Category"
        Me.DataGridViewComboBoxColumn1.HeaderText = "Category"
        Me.DataGridViewComboBoxColumn1.MinimumWidth = 60
        Me.DataGridViewComboBoxColumn1.Name = "DataGridViewComboBoxColumn1"
        Me.DataGridViewComboBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewComboBoxColumn1.Width = 75
        '
        'DataGridViewComboBoxColumn2
        '
        Me.DataGridViewComboBoxColumn2.DataPropertyName = "IssuanceFrequency"
        Me.DataGridViewComboBoxColumn2.HeaderText = "Issuance Frequency"
        Me.DataGridViewComboBoxColumn2.MinimumWidth = 70
        Me.DataGridViewComboBoxColumn2.Name = "DataGridViewComboBoxColumn2"
        Me.DataGridViewComboBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewComboBoxColumn2.Width = 300
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Clinic"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Clinic"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 70
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 300
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "DOB"
        Me.DataGridViewTextBoxColumn8.HeaderText = "DOB"
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "LastLdtu"
        DataGridViewCellStyle10.Format = "MM/dd/yyyy"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn9.HeaderText = "Last Ldtu"
        Me.DataGridViewTextBoxColumn9.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "CertEndDate"
        DataGridViewCellStyle11.Format = "MM/dd/yyyy"
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn10.HeaderText = "Cert End Date"
        Me.DataGridViewTextBoxColumn10.MinimumWidth = 70
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewComboBoxColumn3
        '
        Me.DataGridViewComboBoxColumn3.DataPropertyName = "IsTermed"
        Me.DataGridViewComboBoxColumn3.HeaderText = "Is Terminated"
        Me.DataGridViewComboBoxColumn3.MinimumWidth = 70
        Me.DataGridViewComboBoxColumn3.Name = "DataGridViewComboBoxColumn3"
        Me.DataGridViewComboBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewComboBoxColumn3.Visible = False
        Me.DataGridViewComboBoxColumn3.Width = 70
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "MidCertDueDate"
        DataGridViewCellStyle14.Format = "MM/dd/yyyy"
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn11.HeaderText = "MidCert Due Date"
        Me.DataGridViewTextBoxColumn11.MinimumWidth = 80
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "LastNutEdu"
        DataGridViewCellStyle13.Format = "MM/dd/yyyy"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn12.HeaderText = "LastNutEdu"
        Me.DataGridViewTextBoxColumn12.MinimumWidth = 80
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewComboBoxColumn4
        '
        Me.DataGridViewComboBoxColumn4.DataPropertyName = "CertTermReason"
        Me.DataGridViewComboBoxColumn4.HeaderText = "Cert Term Reason"
        Me.DataGridViewComboBoxColumn4.MinimumWidth = 70
        Me.DataGridViewComboBoxColumn4.Name = "DataGridViewComboBoxColumn4"
        Me.DataGridViewComboBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewComboBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "LastAnthrop"
        DataGridViewCellStyle16.Format = "MM/dd/yyyy"
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn13.HeaderText = "Last Anthrop"
        Me.DataGridViewTextBoxColumn13.MinimumWidth = 70
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "LastBloodWork"
        DataGridViewCellStyle17.Format = "MM/dd/yyyy"
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn14.HeaderText = "Last BloodWork"
        Me.DataGridViewTextBoxColumn14.MinimumWidth = 70
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "Issues"
        DataGridViewCellStyle18.Format = "MM/dd/yyyy"
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn15.HeaderText = "Issues"
        Me.DataGridViewTextBoxColumn15.MinimumWidth = 70
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Visible = False
        '
        'DataGridViewComboBoxColumn5
        '
        Me.DataGridViewComboBoxColumn5.DataPropertyName = "Ready"
        Me.DataGridViewComboBoxColumn5.HeaderText = "Ready"
        Me.DataGridViewComboBoxColumn5.MinimumWidth = 40
        Me.DataGridViewComboBoxColumn5.Name = "DataGridViewComboBoxColumn5"
        Me.DataGridViewComboBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewComboBoxColumn5.Visible = False
        Me.DataGridViewComboBoxColumn5.Width = 50
        '
        'DataGridViewComboBoxColumn6
        '
        Me.DataGridViewComboBoxColumn6.DataPropertyName = "Ready"
        Me.DataGridViewComboBoxColumn6.HeaderText = "Ready to Issue"
        Me.DataGridViewComboBoxColumn6.MinimumWidth = 75
        Me.DataGridViewComboBoxColumn6.Name = "DataGridViewComboBoxColumn6"
        Me.DataGridViewComboBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewComboBoxColumn6.Width = 90
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "Issues2"
        Me.DataGridViewTextBoxColumn16.HeaderText = "Issues2"
        Me.DataGridViewTextBoxColumn16.MinimumWidth = 70
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn16.Visible = False
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "CertStartDate"
        Me.DataGridViewTextBoxColumn17.HeaderText = "Cert Start Date"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn17.Visible = False
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "ClinicID"
        Me.DataGridViewTextBoxColumn18.HeaderText = "ClinicID"
        Me.DataGridViewTextBoxColumn18.MinimumWidth = 70
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Visible = False
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "AgencyID"
        Me.DataGridViewTextBoxColumn19.HeaderText = "AgencyID"
        Me.DataGridViewTextBoxColumn19.MinimumWidth = 70
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Visible = False
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "CertificationID"
        Me.DataGridViewTextBoxColumn20.HeaderText = "CertificationID"
        Me.DataGridViewTextBoxColumn20.MinimumWidth = 70
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Visible = False
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "CertTermReason"
        Me.DataGridViewTextBoxColumn21.HeaderText = "Termination Reason"
        Me.DataGridViewTextBoxColumn21.MinimumWidth = 90
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn21.Width = 150
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "Termination Reason"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.Width = 150
        '
        'DataGridViewComboBoxColumn7
        '
        Me.DataGridViewComboBoxColumn7.DataPropertyName = "CertTermReason"
        Me.DataGridViewComboBoxColumn7.HeaderText = "Termination Reason"
        Me.DataGridViewComboBoxColumn7.MinimumWidth = 90
        Me.DataGridViewComboBoxColumn7.Name = "DataGridViewComboBoxColumn7"
        Me.DataGridViewComboBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewComboBoxColumn7.Width = 150
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.DataPropertyName = "IsBatch"
        Me.DataGridViewCheckBoxColumn2.FalseValue = "N"
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Is Batch"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn2.TrueValue = "Y"
        Me.DataGridViewCheckBoxColumn2.Width = 50
        '
        'colRowNumber
        '
        Me.colRowNumber.FillWeight = 70.0!
        Me.colRowNumber.Frozen = True
        Me.colRowNumber.HeaderText = "#"
        Me.colRowNumber.Name = "colRowNumber"
        Me.colRowNumber.Width = 60
        '
        'colIsSelected
        '
        Me.colIsSelected.DataPropertyName = "IsSelected"
        Me.colIsSelected.Frozen = True
        Me.colIsSelected.HeaderText = ""
        Me.colIsSelected.MinimumWidth = 30
        Me.colIsSelected.Name = "colIsSelected"
        Me.colIsSelected.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colIsSelected.Width = 30
        '
        'colStateWicId
        '
        Me.colStateWicId.DataPropertyName = "StateWicId"
        Me.colStateWicId.HeaderText = "State WIC ID"
        Me.colStateWicId.MinimumWidth = 70
        Me.colStateWicId.Name = "colStateWicId"
        '
        'colHouseHoldId
        '
        Me.colHouseHoldId.DataPropertyName = "HOUSEHOLDID"
        Me.colHouseHoldId.HeaderText = "Household ID"
        Me.colHouseHoldId.MinimumWidth = 70
        Me.colHouseHoldId.Name = "colHouseHoldId"
        '
        'colLastName
        '
        Me.colLastName.DataPropertyName = "LastName"
        Me.colLastName.HeaderText = "Last Name"
        Me.colLastName.MinimumWidth = 70
        Me.colLastName.Name = "colLastName"
        '
        'colFirstName
        '
        Me.colFirstName.DataPropertyName = "FirstName"
        Me.colFirstName.HeaderText = "First Name"
        Me.colFirstName.MinimumWidth = 70
        Me.colFirstName.Name = "colFirstName"
        '
        'colMiddleInitial
        '
        Me.colMiddleInitial.DataPropertyName = "MiddleInitial"
        Me.colMiddleInitial.HeaderText = "Middle Initial"
        Me.colMiddleInitial.MinimumWidth = 40
        Me.colMiddleInitial.Name = "colMiddleInitial"
        Me.colMiddleInitial.Width = 60
        '
        'ColIsBatch
        '
        Me.ColIsBatch.DataPropertyName = "IsBatch"
        Me.ColIsBatch.HeaderText = "Issuance Type"
        Me.ColIsBatch.MinimumWidth = 60
        Me.ColIsBatch.Name = "ColIsBatch"
        Me.ColIsBatch.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColIsBatch.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColIsBatch.Width = 75
        '
        'colAgencyID
        '
        Me.colAgencyID.DataPropertyName = "AgencyID"
        Me.colAgencyID.HeaderText = "Agency"
        Me.colAgencyID.MinimumWidth = 70
        Me.colAgencyID.Name = "colAgencyID"
        Me.colAgencyID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAgencyID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colAgencyID.Width = 300
        '
        'colClinic
        '
        Me.colClinic.DataPropertyName = "Clinic"
        Me.colClinic.HeaderText = "Clinic"
        Me.colClinic.MinimumWidth = 70
        Me.colClinic.Name = "colClinic"
        Me.colClinic.Width = 300
        '
        'colCity
        '
        Me.colCity.DataPropertyName = "City"
        Me.colCity.HeaderText = "City"
        Me.colCity.MinimumWidth = 50
        Me.colCity.Name = "colCity"
        '
        'colDOB
        '
        Me.colDOB.DataPropertyName = "DOB"
        DataGridViewCellStyle3.Format = "MM/dd/yyyy"
        Me.colDOB.DefaultCellStyle = DataGridViewCellStyle3
        Me.colDOB.HeaderText = "DOB"
        Me.colDOB.MinimumWidth = 50
        Me.colDOB.Name = "colDOB"
        '
        'colLastLdtu
        '
        Me.colLastLdtu.DataPropertyName = "LastLdtu"
        DataGridViewCellStyle4.Format = "MM/dd/yyyy"
        Me.colLastLdtu.DefaultCellStyle = DataGridViewCellStyle4
        Me.colLastLdtu.HeaderText = "Last LDTU"
        Me.colLastLdtu.MinimumWidth = 70
        Me.colLastLdtu.Name = "colLastLdtu"
        '
        'colCategory
        '
        Me.colCategory.DataPropertyName = "Category"
        Me.colCategory.HeaderText = "WIC Category"
        Me.colCategory.MinimumWidth = 70
        Me.colCategory.Name = "colCategory"
        Me.colCategory.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCategory.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colCategory.Width = 120
        '
        'colCertEndDate
        '
        Me.colCertEndDate.DataPropertyName = "CertEndDate"
        DataGridViewCellStyle5.Format = "MM/dd/yyyy"
        Me.colCertEndDate.DefaultCellStyle = DataGridViewCellStyle5
        Me.colCertEndDate.HeaderText = "Cert End Date"
        Me.colCertEndDate.MinimumWidth = 80
        Me.colCertEndDate.Name = "colCertEndDate"
        '
        'colMidCertDueDate
        '
        Me.colMidCertDueDate.DataPropertyName = "MidCertDueDate"
        DataGridViewCellStyle6.Format = "MM/dd/yyyy"
        Me.colMidCertDueDate.DefaultCellStyle = DataGridViewCellStyle6
        Me.colMidCertDueDate.HeaderText = "Mid Cert Due Date"
        Me.colMidCertDueDate.MinimumWidth = 80
        Me.colMidCertDueDate.Name = "colMidCertDueDate"
        '
        'colIssuanceFrequency
        '
        Me.colIssuanceFrequency.DataPropertyName = "IssuanceFrequency"
        Me.colIssuanceFrequency.HeaderText = "Issuance Frequency"
        Me.colIssuanceFrequency.MinimumWidth = 70
        Me.colIssuanceFrequency.Name = "colIssuanceFrequency"
        Me.colIssuanceFrequency.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colIssuanceFrequency.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colLastNutEdu
        '
        Me.colLastNutEdu.DataPropertyName = "LastNutEdu"
        DataGridViewCellStyle7.Format = "MM/dd/yyyy"
        Me.colLastNutEdu.DefaultCellStyle = DataGridViewCellStyle7
        Me.colLastNutEdu.HeaderText = "Last Nut. Edu."
        Me.colLastNutEdu.MinimumWidth = 70
        Me.colLastNutEdu.Name = "colLastNutEdu"
        '
        'colLastAnthrop
        '
        Me.colLastAnthrop.DataPropertyName = "LastAnthrop"
        DataGridViewCellStyle8.Format = "MM/dd/yyyy"
        Me.colLastAnthrop.DefaultCellStyle = DataGridViewCellStyle8
        Me.colLastAnthrop.HeaderText = "Last Anthrop Contact"
        Me.colLastAnthrop.MinimumWidth = 70
        Me.colLastAnthrop.Name = "colLastAnthrop"
        '
        'colLastBloodWork
        '
        Me.colLastBloodWork.DataPropertyName = "LastBloodWork"
        DataGridViewCellStyle9.Format = "MM/dd/yyyy"
        Me.colLastBloodWork.DefaultCellStyle = DataGridViewCellStyle9
        Me.colLastBloodWork.HeaderText = "Last Blood Work"
        Me.colLastBloodWork.MinimumWidth = 70
        Me.colLastBloodWork.Name = "colLastBloodWork"
        '
        'colIsTermed
        '
        Me.colIsTermed.DataPropertyName = "IsTermed"
        Me.colIsTermed.HeaderText = "Is Terminated"
        Me.colIsTermed.MinimumWidth = 40
        Me.colIsTermed.Name = "colIsTermed"
        Me.colIsTermed.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colIsTermed.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colIsTermed.Visible = False
        Me.colIsTermed.Width = 70
        '
        'colReady
        '
        Me.colReady.DataPropertyName = "Ready"
        Me.colReady.HeaderText = "Ready to Issue"
        Me.colReady.MinimumWidth = 75
        Me.colReady.Name = "colReady"
        Me.colReady.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colReady.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colReady.Width = 90
        '
        'colIssues
        '
        Me.colIssues.DataPropertyName = "Issues"
        Me.colIssues.HeaderText = "Issues"
        Me.colIssues.MinimumWidth = 70
        Me.colIssues.Name = "colIssues"
        Me.colIssues.Visible = False
        '
        'colIssues2
        '
        Me.colIssues2.DataPropertyName = "Issues2"
        Me.colIssues2.HeaderText = "Issues2"
        Me.colIssues2.Name = "colIssues2"
        Me.colIssues2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colIssues2.Visible = False
        '
        'colCertStartDate
        '
        Me.colCertStartDate.DataPropertyName = "CertStartDate"
        Me.colCertStartDate.HeaderText = "Cert Start Date"
        Me.colCertStartDate.MinimumWidth = 70
        Me.colCertStartDate.Name = "colCertStartDate"
        Me.colCertStartDate.Visible = False
        '
        'colClinicID
        '
        Me.colClinicID.DataPropertyName = "ClinicID"
        Me.colClinicID.HeaderText = "ClinicID"
        Me.colClinicID.MinimumWidth = 70
        Me.colClinicID.Name = "colClinicID"
        Me.colClinicID.Visible = False
        '
        'colCertificationID
        '
        Me.colCertificationID.DataPropertyName = "CertificationID"
        Me.colCertificationID.HeaderText = "CertificationID"
        Me.colCertificationID.MinimumWidth = 70
        Me.colCertificationID.Name = "colCertificationID"
        Me.colCertificationID.Visible = False
        '
        'colCertTermReason
        '
        Me.colCertTermReason.DataPropertyName = "CertTermReason"
        Me.colCertTermReason.HeaderText = "Termination Reason"
        Me.colCertTermReason.MinimumWidth = 50
        Me.colCertTermReason.Name = "colCertTermReason"
        Me.colCertTermReason.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCertTermReason.Visible = False
        Me.colCertTermReason.Width = 50
        '
        'colTermReasonText
        '
        Me.colTermReasonText.DataPropertyName = "CertTermReasonDesc"
        Me.colTermReasonText.HeaderText = "Termination Reason"
        Me.colTermReasonText.Name = "colTermReasonText"
        Me.colTermReasonText.Width = 150
        '
        'frmBatchIssueResolution
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(957, 592)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(962, 620)
        Me.Name = "frmBatchIssueResolution"
        Me.Text = "Batch Issue Resolution"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpDebug.ResumeLayout(False)
        Me.grpDebug.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmnuDGV.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
