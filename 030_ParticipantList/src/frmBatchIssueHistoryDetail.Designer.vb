<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchIssueHistoryDetail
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
    Me.btnVoidChecked = New System.Windows.Forms.Button
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.chkSelectAll = New System.Windows.Forms.CheckBox
    Me.Label8 = New System.Windows.Forms.Label
    Me.cboRowType = New System.Windows.Forms.ComboBox
    Me.Label6 = New System.Windows.Forms.Label
    Me.cboConfirm = New System.Windows.Forms.ComboBox
    Me.Label11 = New System.Windows.Forms.Label
    Me.txtFilter = New System.Windows.Forms.TextBox
    Me.DGV = New System.Windows.Forms.DataGridView
    Me.colSelected = New System.Windows.Forms.DataGridViewCheckBoxColumn
    Me.colstatewicid = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.colhouseholdid = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.colFullName = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.colFirstusedate = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.collastusedate = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.colprintedFDTU = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.colSerialNO = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.colvoideddate = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.colvoidreason = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.colconfirmed = New System.Windows.Forms.DataGridViewButtonColumn
    Me.colDetails = New System.Windows.Forms.DataGridViewButtonColumn
    Me.colErrorTxt = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.colfoodinstrumentid = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.colfoodinstrumentsetid = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.cmnuDGV = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.cmnuDGV_CheckAbove = New System.Windows.Forms.ToolStripMenuItem
    Me.cmnuDGV_UncheckAbove = New System.Windows.Forms.ToolStripMenuItem
    Me.cmnuDGV_CheckBelow = New System.Windows.Forms.ToolStripMenuItem
    Me.cmnuDGV_UncheckBelow = New System.Windows.Forms.ToolStripMenuItem
    Me.Label1 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.GroupBox2 = New System.Windows.Forms.GroupBox
    Me.lblClinic = New System.Windows.Forms.Label
    Me.Label16 = New System.Windows.Forms.Label
    Me.lblAgency = New System.Windows.Forms.Label
    Me.Label9 = New System.Windows.Forms.Label
    Me.lblIssuedBy = New System.Windows.Forms.Label
    Me.Label7 = New System.Windows.Forms.Label
    Me.lblVoidedBy = New System.Windows.Forms.Label
    Me.lblVoidedDate = New System.Windows.Forms.Label
    Me.lblBatchIssueID = New System.Windows.Forms.Label
    Me.lblIssueDate = New System.Windows.Forms.Label
    Me.lblNumberOfChecks = New System.Windows.Forms.Label
    Me.Label5 = New System.Windows.Forms.Label
    Me.Label4 = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.btnClose = New System.Windows.Forms.Button
    Me.btnExport = New System.Windows.Forms.Button
    Me.btnReprintChecked = New System.Windows.Forms.Button
    Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
    Me.GroupBox1.SuspendLayout()
    CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.cmnuDGV.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.SuspendLayout()
    '
    'btnVoidChecked
    '
    Me.btnVoidChecked.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.btnVoidChecked.Location = New System.Drawing.Point(237, 569)
    Me.btnVoidChecked.Name = "btnVoidChecked"
    Me.btnVoidChecked.Size = New System.Drawing.Size(134, 23)
    Me.btnVoidChecked.TabIndex = 3
    Me.btnVoidChecked.Text = "&Void Checked Benefits"
    Me.btnVoidChecked.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GroupBox1.Controls.Add(Me.chkSelectAll)
    Me.GroupBox1.Controls.Add(Me.Label8)
    Me.GroupBox1.Controls.Add(Me.cboRowType)
    Me.GroupBox1.Controls.Add(Me.Label6)
    Me.GroupBox1.Controls.Add(Me.cboConfirm)
    Me.GroupBox1.Controls.Add(Me.Label11)
    Me.GroupBox1.Controls.Add(Me.txtFilter)
    Me.GroupBox1.Controls.Add(Me.DGV)
    Me.GroupBox1.Location = New System.Drawing.Point(6, 101)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6)
    Me.GroupBox1.Size = New System.Drawing.Size(990, 441)
    Me.GroupBox1.TabIndex = 1
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Food Instruments"
    '
    'chkSelectAll
    '
    Me.chkSelectAll.AutoSize = True
    Me.chkSelectAll.Location = New System.Drawing.Point(21, 71)
    Me.chkSelectAll.Name = "chkSelectAll"
    Me.chkSelectAll.Size = New System.Drawing.Size(15, 14)
    Me.chkSelectAll.TabIndex = 6
    Me.chkSelectAll.UseVisualStyleBackColor = True
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Location = New System.Drawing.Point(676, 25)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(56, 13)
    Me.Label8.TabIndex = 4
    Me.Label8.Text = "Row Type"
    '
    'cboRowType
    '
    Me.cboRowType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboRowType.FormattingEnabled = True
    Me.cboRowType.Items.AddRange(New Object() {"Show All Row Types", "Show Food Instruments", "Show Errors"})
    Me.cboRowType.Location = New System.Drawing.Point(741, 21)
    Me.cboRowType.Name = "cboRowType"
    Me.cboRowType.Size = New System.Drawing.Size(164, 21)
    Me.cboRowType.TabIndex = 5
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Location = New System.Drawing.Point(295, 25)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(152, 13)
    Me.Label6.TabIndex = 2
    Me.Label6.Text = "Receipt Confirmation Returned"
    '
    'cboConfirm
    '
    Me.cboConfirm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboConfirm.FormattingEnabled = True
    Me.cboConfirm.Items.AddRange(New Object() {"Show All Rows", "Show Missing", "Show Returned"})
    Me.cboConfirm.Location = New System.Drawing.Point(474, 22)
    Me.cboConfirm.Name = "cboConfirm"
    Me.cboConfirm.Size = New System.Drawing.Size(113, 21)
    Me.cboConfirm.TabIndex = 3
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Location = New System.Drawing.Point(66, 25)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(41, 13)
    Me.Label11.TabIndex = 0
    Me.Label11.Text = "Search"
    '
    'txtFilter
    '
    Me.txtFilter.Location = New System.Drawing.Point(112, 22)
    Me.txtFilter.Name = "txtFilter"
    Me.txtFilter.Size = New System.Drawing.Size(139, 20)
    Me.txtFilter.TabIndex = 1
    '
    'DGV
    '
    Me.DGV.AllowUserToAddRows = False
    Me.DGV.AllowUserToDeleteRows = False
    Me.DGV.AllowUserToResizeRows = False
    Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSelected, Me.colstatewicid, Me.colhouseholdid, Me.colFullName, Me.colFirstusedate, Me.collastusedate, Me.colprintedFDTU, Me.colSerialNO, Me.colvoideddate, Me.colvoidreason, Me.colconfirmed, Me.colDetails, Me.colErrorTxt, Me.colfoodinstrumentid, Me.colfoodinstrumentsetid})
    Me.DGV.ContextMenuStrip = Me.cmnuDGV
    Me.DGV.Location = New System.Drawing.Point(6, 56)
    Me.DGV.Margin = New System.Windows.Forms.Padding(6)
    Me.DGV.Name = "DGV"
    Me.DGV.RowHeadersVisible = False
    Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.DGV.Size = New System.Drawing.Size(975, 373)
    Me.DGV.StandardTab = True
    Me.DGV.TabIndex = 7
    '
    'colSelected
    '
    Me.colSelected.DataPropertyName = "Selected"
    Me.colSelected.FalseValue = "0"
    Me.colSelected.HeaderText = ""
    Me.colSelected.Name = "colSelected"
    Me.colSelected.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.colSelected.TrueValue = "1"
    Me.colSelected.Width = 40
    '
    'colstatewicid
    '
    Me.colstatewicid.DataPropertyName = "statewicid"
    Me.colstatewicid.HeaderText = "State WIC ID"
    Me.colstatewicid.Name = "colstatewicid"
    Me.colstatewicid.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.colstatewicid.Width = 80
    '
    'colhouseholdid
    '
    Me.colhouseholdid.DataPropertyName = "householdid"
    Me.colhouseholdid.HeaderText = "Household ID"
    Me.colhouseholdid.Name = "colhouseholdid"
    Me.colhouseholdid.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.colhouseholdid.Width = 80
    '
    'colFullName
    '
    Me.colFullName.DataPropertyName = "FullName"
    Me.colFullName.HeaderText = "Participant Name"
    Me.colFullName.Name = "colFullName"
    Me.colFullName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.colFullName.Width = 200
    '
    'colFirstusedate
    '
    Me.colFirstusedate.DataPropertyName = "Firstusedate"
    Me.colFirstusedate.HeaderText = "First Date to Use"
    Me.colFirstusedate.Name = "colFirstusedate"
    Me.colFirstusedate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.colFirstusedate.Width = 70
    '
    'collastusedate
    '
    Me.collastusedate.DataPropertyName = "lastusedate"
    Me.collastusedate.HeaderText = "Last Date to Use"
    Me.collastusedate.Name = "collastusedate"
    Me.collastusedate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.collastusedate.Width = 70
    '
    'colprintedFDTU
    '
    Me.colprintedFDTU.DataPropertyName = "printedFDTU"
    Me.colprintedFDTU.HeaderText = "Printed FDTU"
    Me.colprintedFDTU.Name = "colprintedFDTU"
    Me.colprintedFDTU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.colprintedFDTU.Width = 70
    '
    'colSerialNO
    '
    Me.colSerialNO.DataPropertyName = "SerialNO"
    Me.colSerialNO.HeaderText = "Serial #"
    Me.colSerialNO.Name = "colSerialNO"
    Me.colSerialNO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.colSerialNO.Width = 70
    '
    'colvoideddate
    '
    Me.colvoideddate.DataPropertyName = "voideddate"
    Me.colvoideddate.HeaderText = "Voided Date"
    Me.colvoideddate.Name = "colvoideddate"
    Me.colvoideddate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.colvoideddate.Width = 70
    '
    'colvoidreason
    '
    Me.colvoidreason.DataPropertyName = "voidreason"
    Me.colvoidreason.HeaderText = "Voided Reason"
    Me.colvoidreason.Name = "colvoidreason"
    Me.colvoidreason.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.colvoidreason.Visible = False
    Me.colvoidreason.Width = 200
    '
    'colconfirmed
    '
    Me.colconfirmed.DataPropertyName = "confirmed"
    Me.colconfirmed.HeaderText = "Receipt Confirmed"
    Me.colconfirmed.Name = "colconfirmed"
    Me.colconfirmed.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.colconfirmed.Width = 70
    '
    'colDetails
    '
    Me.colDetails.HeaderText = "Details"
    Me.colDetails.Name = "colDetails"
    Me.colDetails.Text = "Details"
    '
    'colErrorTxt
    '
    Me.colErrorTxt.DataPropertyName = "ErrorTxt"
    Me.colErrorTxt.HeaderText = "Error Text"
    Me.colErrorTxt.Name = "colErrorTxt"
    Me.colErrorTxt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.colErrorTxt.Visible = False
    '
    'colfoodinstrumentid
    '
    Me.colfoodinstrumentid.DataPropertyName = "foodinstrumentid"
    Me.colfoodinstrumentid.HeaderText = "FoodInstrument Id"
    Me.colfoodinstrumentid.Name = "colfoodinstrumentid"
    Me.colfoodinstrumentid.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.colfoodinstrumentid.Visible = False
    '
    'colfoodinstrumentsetid
    '
    Me.colfoodinstrumentsetid.DataPropertyName = "FoodInstrumentSetId"
    Me.colfoodinstrumentsetid.HeaderText = "FoodInstrumentSetId"
    Me.colfoodinstrumentsetid.Name = "colfoodinstrumentsetid"
    Me.colfoodinstrumentsetid.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.colfoodinstrumentsetid.Visible = False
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
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(13, 22)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(77, 13)
    Me.Label1.TabIndex = 3
    Me.Label1.Text = "Batch Issue ID"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(32, 48)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(58, 13)
    Me.Label2.TabIndex = 11
    Me.Label2.Text = "Issue Date"
    '
    'GroupBox2
    '
    Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GroupBox2.Controls.Add(Me.lblClinic)
    Me.GroupBox2.Controls.Add(Me.Label16)
    Me.GroupBox2.Controls.Add(Me.lblAgency)
    Me.GroupBox2.Controls.Add(Me.Label9)
    Me.GroupBox2.Controls.Add(Me.lblIssuedBy)
    Me.GroupBox2.Controls.Add(Me.Label7)
    Me.GroupBox2.Controls.Add(Me.lblVoidedBy)
    Me.GroupBox2.Controls.Add(Me.lblVoidedDate)
    Me.GroupBox2.Controls.Add(Me.lblBatchIssueID)
    Me.GroupBox2.Controls.Add(Me.lblIssueDate)
    Me.GroupBox2.Controls.Add(Me.lblNumberOfChecks)
    Me.GroupBox2.Controls.Add(Me.Label5)
    Me.GroupBox2.Controls.Add(Me.Label4)
    Me.GroupBox2.Controls.Add(Me.Label3)
    Me.GroupBox2.Controls.Add(Me.Label1)
    Me.GroupBox2.Controls.Add(Me.Label2)
    Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.GroupBox2.Location = New System.Drawing.Point(9, 12)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(987, 83)
    Me.GroupBox2.TabIndex = 0
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Batch"
    '
    'lblClinic
    '
    Me.lblClinic.AutoSize = True
    Me.lblClinic.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblClinic.Location = New System.Drawing.Point(667, 48)
    Me.lblClinic.Name = "lblClinic"
    Me.lblClinic.Size = New System.Drawing.Size(25, 13)
    Me.lblClinic.TabIndex = 25
    Me.lblClinic.Text = "000"
    '
    'Label16
    '
    Me.Label16.AutoSize = True
    Me.Label16.Location = New System.Drawing.Point(629, 48)
    Me.Label16.Name = "Label16"
    Me.Label16.Size = New System.Drawing.Size(32, 13)
    Me.Label16.TabIndex = 24
    Me.Label16.Text = "Clinic"
    '
    'lblAgency
    '
    Me.lblAgency.AutoSize = True
    Me.lblAgency.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblAgency.Location = New System.Drawing.Point(667, 22)
    Me.lblAgency.Name = "lblAgency"
    Me.lblAgency.Size = New System.Drawing.Size(25, 13)
    Me.lblAgency.TabIndex = 23
    Me.lblAgency.Text = "000"
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Location = New System.Drawing.Point(618, 22)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(43, 13)
    Me.Label9.TabIndex = 22
    Me.Label9.Text = "Agency"
    '
    'lblIssuedBy
    '
    Me.lblIssuedBy.AutoSize = True
    Me.lblIssuedBy.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblIssuedBy.Location = New System.Drawing.Point(296, 48)
    Me.lblIssuedBy.Name = "lblIssuedBy"
    Me.lblIssuedBy.Size = New System.Drawing.Size(25, 13)
    Me.lblIssuedBy.TabIndex = 21
    Me.lblIssuedBy.Text = "000"
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Location = New System.Drawing.Point(238, 48)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(52, 13)
    Me.Label7.TabIndex = 20
    Me.Label7.Text = "Issued by"
    '
    'lblVoidedBy
    '
    Me.lblVoidedBy.AutoSize = True
    Me.lblVoidedBy.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblVoidedBy.Location = New System.Drawing.Point(491, 22)
    Me.lblVoidedBy.Name = "lblVoidedBy"
    Me.lblVoidedBy.Size = New System.Drawing.Size(25, 13)
    Me.lblVoidedBy.TabIndex = 19
    Me.lblVoidedBy.Text = "000"
    '
    'lblVoidedDate
    '
    Me.lblVoidedDate.AutoSize = True
    Me.lblVoidedDate.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblVoidedDate.Location = New System.Drawing.Point(491, 48)
    Me.lblVoidedDate.Name = "lblVoidedDate"
    Me.lblVoidedDate.Size = New System.Drawing.Size(25, 13)
    Me.lblVoidedDate.TabIndex = 18
    Me.lblVoidedDate.Text = "000"
    '
    'lblBatchIssueID
    '
    Me.lblBatchIssueID.AutoSize = True
    Me.lblBatchIssueID.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblBatchIssueID.Location = New System.Drawing.Point(96, 22)
    Me.lblBatchIssueID.Name = "lblBatchIssueID"
    Me.lblBatchIssueID.Size = New System.Drawing.Size(25, 13)
    Me.lblBatchIssueID.TabIndex = 17
    Me.lblBatchIssueID.Text = "000"
    '
    'lblIssueDate
    '
    Me.lblIssueDate.AutoSize = True
    Me.lblIssueDate.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblIssueDate.Location = New System.Drawing.Point(96, 48)
    Me.lblIssueDate.Name = "lblIssueDate"
    Me.lblIssueDate.Size = New System.Drawing.Size(25, 13)
    Me.lblIssueDate.TabIndex = 16
    Me.lblIssueDate.Text = "000"
    '
    'lblNumberOfChecks
    '
    Me.lblNumberOfChecks.AutoSize = True
    Me.lblNumberOfChecks.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblNumberOfChecks.Location = New System.Drawing.Point(296, 22)
    Me.lblNumberOfChecks.Name = "lblNumberOfChecks"
    Me.lblNumberOfChecks.Size = New System.Drawing.Size(25, 13)
    Me.lblNumberOfChecks.TabIndex = 15
    Me.lblNumberOfChecks.Text = "000"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(195, 22)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(95, 13)
    Me.Label5.TabIndex = 14
    Me.Label5.Text = "Number of Checks"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(431, 22)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(54, 13)
    Me.Label4.TabIndex = 13
    Me.Label4.Text = "Voided by"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(419, 48)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(66, 13)
    Me.Label3.TabIndex = 12
    Me.Label3.Text = "Voided Date"
    '
    'btnClose
    '
    Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnClose.Location = New System.Drawing.Point(836, 569)
    Me.btnClose.Name = "btnClose"
    Me.btnClose.Size = New System.Drawing.Size(75, 23)
    Me.btnClose.TabIndex = 5
    Me.btnClose.Text = "Close"
    '
    'btnExport
    '
    Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.btnExport.Location = New System.Drawing.Point(6, 550)
    Me.btnExport.Name = "btnExport"
    Me.btnExport.Size = New System.Drawing.Size(75, 52)
    Me.btnExport.TabIndex = 2
    Me.btnExport.Text = "&Export to Excel"
    Me.btnExport.UseVisualStyleBackColor = True
    '
    'btnReprintChecked
    '
    Me.btnReprintChecked.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.btnReprintChecked.AutoSize = True
    Me.btnReprintChecked.Location = New System.Drawing.Point(399, 569)
    Me.btnReprintChecked.Name = "btnReprintChecked"
    Me.btnReprintChecked.Size = New System.Drawing.Size(130, 23)
    Me.btnReprintChecked.TabIndex = 4
    Me.btnReprintChecked.Text = "&Reprint Checked"
    Me.btnReprintChecked.UseVisualStyleBackColor = True
    '
    'frmBatchIssueHistoryDetail
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.btnClose
    Me.ClientSize = New System.Drawing.Size(1002, 612)
    Me.Controls.Add(Me.btnExport)
    Me.Controls.Add(Me.btnClose)
    Me.Controls.Add(Me.btnReprintChecked)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.btnVoidChecked)
    Me.MinimumSize = New System.Drawing.Size(1018, 650)
    Me.Name = "frmBatchIssueHistoryDetail"
    Me.Text = "Batch Details"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
    Me.cmnuDGV.ResumeLayout(False)
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents btnVoidChecked As System.Windows.Forms.Button
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents DGV As System.Windows.Forms.DataGridView
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents btnClose As System.Windows.Forms.Button
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents txtFilter As System.Windows.Forms.TextBox
  Friend WithEvents lblVoidedBy As System.Windows.Forms.Label
  Friend WithEvents lblVoidedDate As System.Windows.Forms.Label
  Friend WithEvents lblBatchIssueID As System.Windows.Forms.Label
  Friend WithEvents lblIssueDate As System.Windows.Forms.Label
  Friend WithEvents lblNumberOfChecks As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents lblIssuedBy As System.Windows.Forms.Label
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents cboConfirm As System.Windows.Forms.ComboBox
  Friend WithEvents btnExport As System.Windows.Forms.Button
  Friend WithEvents cboRowType As System.Windows.Forms.ComboBox
  Friend WithEvents cmnuDGV As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents cmnuDGV_CheckAbove As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents cmnuDGV_UncheckAbove As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents cmnuDGV_CheckBelow As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents cmnuDGV_UncheckBelow As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents chkSelectAll As System.Windows.Forms.CheckBox
  Friend WithEvents btnReprintChecked As System.Windows.Forms.Button
  Friend WithEvents lblAgency As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents lblClinic As System.Windows.Forms.Label
  Friend WithEvents Label16 As System.Windows.Forms.Label
  Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents colSelected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colstatewicid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colhouseholdid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFullName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFirstusedate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents collastusedate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colprintedFDTU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSerialNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colvoideddate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colvoidreason As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colconfirmed As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colDetails As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colErrorTxt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colfoodinstrumentid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colfoodinstrumentsetid As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
