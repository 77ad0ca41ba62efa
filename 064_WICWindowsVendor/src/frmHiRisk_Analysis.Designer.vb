Partial Class frmHiRisk_Analysis
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHiRisk_Analysis))
        Dim DateButton4 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lblFrom = New System.Windows.Forms.Label
        Me.cmnuDgv = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuDgv_ViewCriteria = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuDgv_SetHighlightColor = New System.Windows.Forms.ToolStripMenuItem
        Me.lblTo = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbPeerGroups = New System.Windows.Forms.ComboBox
        Me.cbVendor = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbArea = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnViewDetails = New System.Windows.Forms.Button
        Me.btnInvestigate = New System.Windows.Forms.Button
        Me.btnRandom = New System.Windows.Forms.Button
        Me.btnCalc = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblHiRiskNum = New System.Windows.Forms.Label
        Me.lblVendorsNum = New System.Windows.Forms.Label
        Me.lblHiRiskPerc = New System.Windows.Forms.Label
        Me.lblRiskCalculations = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cbCorporateParent = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.grpFilter = New System.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.uccStartDate = New WIC.Windows.Common.CalendarControl
        Me.uccEndDate = New WIC.Windows.Common.CalendarControl
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.btnCriteria = New System.Windows.Forms.Button
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnSaveResults = New System.Windows.Forms.Button
        Me.dgv = New WIC.Windows.Common.ColorPickerDataGridView
        Me.grpSource = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.chkTIPAnalysis = New System.Windows.Forms.CheckBox
        Me.lblFiscalYear = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.lblTIPAnalysisFiscalYear = New System.Windows.Forms.Label
        Me.cmnuDgv.SuspendLayout()
        Me.grpFilter.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSource.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        'lblFrom
        Me.lblFrom.AutoSize = True
        Me.lblFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFrom.Location = New System.Drawing.Point(7, 24)
        Me.lblFrom.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(30, 13)
        Me.lblFrom.TabIndex = 28
        Me.lblFrom.Text = "From"
        'cmnuDgv
        Me.cmnuDgv.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuDgv_ViewCriteria, Me.cmnuDgv_SetHighlightColor})
        Me.cmnuDgv.Name = "cmnuDgv"
        Me.cmnuDgv.Size = New System.Drawing.Size(197, 48)
        'cmnuDgv_ViewCriteria
        Me.cmnuDgv_ViewCriteria.Name = "cmnuDgv_ViewCriteria"
        Me.cmnuDgv_ViewCriteria.Size = New System.Drawing.Size(196, 22)
        Me.cmnuDgv_ViewCriteria.Text = "Edit High Risk Criterion"
        'cmnuDgv_SetHighlightColor
        Me.cmnuDgv_SetHighlightColor.Name = "cmnuDgv_SetHighlightColor"
        Me.cmnuDgv_SetHighlightColor.Size = New System.Drawing.Size(196, 22)
        Me.cmnuDgv_SetHighlightColor.Text = "Set Highlight Color"
        'lblTo
        Me.lblTo.AutoSize = True
        Me.lblTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTo.Location = New System.Drawing.Point(150, 24)
        Me.lblTo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(20, 13)
        Me.lblTo.TabIndex = 34
        Me.lblTo.Text = "To"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(20, 49)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Peer Group"
        'cbPeerGroups
        Me.cbPeerGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPeerGroups.FormattingEnabled = True
        Me.cbPeerGroups.Location = New System.Drawing.Point(88, 46)
        Me.cbPeerGroups.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cbPeerGroups.Name = "cbPeerGroups"
        Me.cbPeerGroups.Size = New System.Drawing.Size(375, 21)
        Me.cbPeerGroups.TabIndex = 2
        'cbVendor
        Me.cbVendor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVendor.FormattingEnabled = True
        Me.cbVendor.Location = New System.Drawing.Point(88, 19)
        Me.cbVendor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cbVendor.Name = "cbVendor"
        Me.cbVendor.Size = New System.Drawing.Size(375, 21)
        Me.cbVendor.TabIndex = 0
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(41, 22)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Vendor"
        'cbArea
        Me.cbArea.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbArea.FormattingEnabled = True
        Me.cbArea.Location = New System.Drawing.Point(575, 46)
        Me.cbArea.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cbArea.Name = "cbArea"
        Me.cbArea.Size = New System.Drawing.Size(336, 21)
        Me.cbArea.TabIndex = 3
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(470, 49)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Geographic Area"
        'btnViewDetails
        Me.btnViewDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnViewDetails.Enabled = False
        Me.btnViewDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnViewDetails.Location = New System.Drawing.Point(6, 467)
        Me.btnViewDetails.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnViewDetails.Name = "btnViewDetails"
        Me.btnViewDetails.Size = New System.Drawing.Size(149, 23)
        Me.btnViewDetails.TabIndex = 4
        Me.btnViewDetails.Text = "High Risk Criterion &Details"
        Me.btnViewDetails.UseVisualStyleBackColor = True
        'btnInvestigate
        Me.btnInvestigate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnInvestigate.Enabled = False
        Me.btnInvestigate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnInvestigate.Location = New System.Drawing.Point(162, 467)
        Me.btnInvestigate.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnInvestigate.Name = "btnInvestigate"
        Me.btnInvestigate.Size = New System.Drawing.Size(184, 23)
        Me.btnInvestigate.TabIndex = 5
        Me.btnInvestigate.Text = "Initiate &Compliance Investigation"
        Me.btnInvestigate.UseVisualStyleBackColor = True
        'btnRandom
        Me.btnRandom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRandom.Enabled = False
        Me.btnRandom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRandom.Location = New System.Drawing.Point(352, 467)
        Me.btnRandom.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnRandom.Name = "btnRandom"
        Me.btnRandom.Size = New System.Drawing.Size(135, 23)
        Me.btnRandom.TabIndex = 6
        Me.btnRandom.Text = "Assign &Random Risk"
        Me.btnRandom.UseVisualStyleBackColor = True
        'btnCalc
        Me.btnCalc.Location = New System.Drawing.Point(590, 22)
        Me.btnCalc.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(98, 24)
        Me.btnCalc.TabIndex = 4
        Me.btnCalc.Text = "&Analyze"
        Me.btnCalc.UseVisualStyleBackColor = True
        'Label6
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(793, 14)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 13)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "High Risk Vendors"
        'Label7
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(815, 33)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 13)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "Total Vendors"
        'Label8
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(826, 56)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Percentage"
        'lblHiRiskNum
        Me.lblHiRiskNum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHiRiskNum.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHiRiskNum.Location = New System.Drawing.Point(894, 14)
        Me.lblHiRiskNum.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHiRiskNum.Name = "lblHiRiskNum"
        Me.lblHiRiskNum.Size = New System.Drawing.Size(38, 13)
        Me.lblHiRiskNum.TabIndex = 48
        Me.lblHiRiskNum.Text = "0"
        Me.lblHiRiskNum.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lblVendorsNum
        Me.lblVendorsNum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVendorsNum.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorsNum.Location = New System.Drawing.Point(894, 33)
        Me.lblVendorsNum.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblVendorsNum.Name = "lblVendorsNum"
        Me.lblVendorsNum.Size = New System.Drawing.Size(38, 13)
        Me.lblVendorsNum.TabIndex = 49
        Me.lblVendorsNum.Text = "0"
        Me.lblVendorsNum.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lblHiRiskPerc
        Me.lblHiRiskPerc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHiRiskPerc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHiRiskPerc.Location = New System.Drawing.Point(913, 56)
        Me.lblHiRiskPerc.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHiRiskPerc.Name = "lblHiRiskPerc"
        Me.lblHiRiskPerc.Size = New System.Drawing.Size(37, 13)
        Me.lblHiRiskPerc.TabIndex = 50
        Me.lblHiRiskPerc.Text = "0.0%"
        Me.lblHiRiskPerc.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lblRiskCalculations
        Me.lblRiskCalculations.AutoSize = True
        Me.lblRiskCalculations.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblRiskCalculations.Location = New System.Drawing.Point(155, 65)
        Me.lblRiskCalculations.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRiskCalculations.Name = "lblRiskCalculations"
        Me.lblRiskCalculations.Size = New System.Drawing.Size(118, 13)
        Me.lblRiskCalculations.TabIndex = 51
        Me.lblRiskCalculations.Text = "Please wait. Analyzing: "
        Me.lblRiskCalculations.Visible = False
        'btnOK
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Location = New System.Drawing.Point(804, 611)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 23)
        Me.btnOK.TabIndex = 98
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        'btnCancel
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(886, 611)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 99
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        'cbCorporateParent
        Me.cbCorporateParent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbCorporateParent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCorporateParent.FormattingEnabled = True
        Me.cbCorporateParent.Location = New System.Drawing.Point(575, 19)
        Me.cbCorporateParent.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cbCorporateParent.Name = "cbCorporateParent"
        Me.cbCorporateParent.Size = New System.Drawing.Size(337, 21)
        Me.cbCorporateParent.TabIndex = 1
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(470, 22)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 13)
        Me.Label9.TabIndex = 54
        Me.Label9.Text = "Corporate Parent"
        'grpFilter
        Me.grpFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFilter.Controls.Add(Me.cbArea)
        Me.grpFilter.Controls.Add(Me.Label4)
        Me.grpFilter.Controls.Add(Me.Label3)
        Me.grpFilter.Controls.Add(Me.cbCorporateParent)
        Me.grpFilter.Controls.Add(Me.cbPeerGroups)
        Me.grpFilter.Controls.Add(Me.cbVendor)
        Me.grpFilter.Controls.Add(Me.Label9)
        Me.grpFilter.Controls.Add(Me.Label5)
        Me.grpFilter.Controls.Add(Me.Panel2)
        Me.grpFilter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpFilter.Location = New System.Drawing.Point(8, 15)
        Me.grpFilter.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.grpFilter.Name = "grpFilter"
        Me.grpFilter.Size = New System.Drawing.Size(928, 83)
        Me.grpFilter.TabIndex = 0
        Me.grpFilter.TabStop = False
        Me.grpFilter.Text = "Filter Criteria"
        'Panel2
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel2.Location = New System.Drawing.Point(3, 16)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(922, 64)
        Me.Panel2.TabIndex = 57
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.lblFrom)
        Me.GroupBox2.Controls.Add(Me.uccStartDate)
        Me.GroupBox2.Controls.Add(Me.lblTo)
        Me.GroupBox2.Controls.Add(Me.uccEndDate)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox2.Location = New System.Drawing.Point(284, 6)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(288, 54)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Analysis Date Range"
        'uccStartDate
        Me.uccStartDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccStartDate.DateButtons.Add(DateButton3)
        Me.uccStartDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccStartDate.Location = New System.Drawing.Point(43, 20)
        Me.uccStartDate.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.uccStartDate.MonthScrollChange = 1
        Me.uccStartDate.Name = "uccStartDate"
        Me.uccStartDate.NonAutoSizeHeight = 23
        Me.uccStartDate.NullDateLabel = ""
        Me.uccStartDate.Size = New System.Drawing.Size(96, 21)
        Me.uccStartDate.TabIndex = 2
        Me.uccStartDate.Tag = "From Date"
        Me.uccStartDate.Value = resources.GetObject("uccStartDate.Value")
        Me.uccStartDate.YearScrollChange = 1
        'uccEndDate
        Me.uccEndDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEndDate.DateButtons.Add(DateButton4)
        Me.uccEndDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccEndDate.Location = New System.Drawing.Point(176, 20)
        Me.uccEndDate.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.uccEndDate.MonthScrollChange = 1
        Me.uccEndDate.Name = "uccEndDate"
        Me.uccEndDate.NonAutoSizeHeight = 23
        Me.uccEndDate.NullDateLabel = ""
        Me.uccEndDate.Size = New System.Drawing.Size(96, 21)
        Me.uccEndDate.TabIndex = 3
        Me.uccEndDate.Tag = "To Date"
        Me.uccEndDate.Value = resources.GetObject("uccEndDate.Value")
        Me.uccEndDate.YearScrollChange = 1
        'Panel1
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(3, 16)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(282, 35)
        Me.Panel1.TabIndex = 35
        'GroupBox3
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.grpFilter)
        Me.GroupBox3.Controls.Add(Me.Panel3)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox3.Location = New System.Drawing.Point(5, 81)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(958, 522)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Vendors"
        'Panel3
        Me.Panel3.Controls.Add(Me.btnCriteria)
        Me.Panel3.Controls.Add(Me.btnViewDetails)
        Me.Panel3.Controls.Add(Me.btnExport)
        Me.Panel3.Controls.Add(Me.btnSaveResults)
        Me.Panel3.Controls.Add(Me.dgv)
        Me.Panel3.Controls.Add(Me.btnInvestigate)
        Me.Panel3.Controls.Add(Me.btnRandom)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel3.Location = New System.Drawing.Point(3, 16)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(952, 503)
        Me.Panel3.TabIndex = 0
        'btnCriteria
        Me.btnCriteria.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCriteria.Enabled = False
        Me.btnCriteria.Location = New System.Drawing.Point(770, 467)
        Me.btnCriteria.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnCriteria.Name = "btnCriteria"
        Me.btnCriteria.Size = New System.Drawing.Size(131, 23)
        Me.btnCriteria.TabIndex = 9
        Me.btnCriteria.Text = "&High Risk Criteria Used"
        Me.btnCriteria.UseVisualStyleBackColor = True
        'btnExport
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Enabled = False
        Me.btnExport.Location = New System.Drawing.Point(632, 467)
        Me.btnExport.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(131, 23)
        Me.btnExport.TabIndex = 8
        Me.btnExport.Text = "&Export Analysis Results"
        Me.btnExport.UseVisualStyleBackColor = True
        'btnSaveResults
        Me.btnSaveResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveResults.Enabled = False
        Me.btnSaveResults.Location = New System.Drawing.Point(494, 467)
        Me.btnSaveResults.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnSaveResults.Name = "btnSaveResults"
        Me.btnSaveResults.Size = New System.Drawing.Size(131, 23)
        Me.btnSaveResults.TabIndex = 7
        Me.btnSaveResults.Text = "&Save Analysis Results"
        Me.btnSaveResults.UseVisualStyleBackColor = True
        'dgv
        Me.dgv.AllowUserToResizeColumns = True
        Me.dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.ContextMenuStrip = Me.cmnuDgv
        DataGridViewCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv.DefaultCellStyle = DataGridViewCellStyle
        Me.dgv.EditColor = System.Drawing.SystemColors.Window
        Me.dgv.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.dgv.Location = New System.Drawing.Point(6, 91)
        Me.dgv.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.dgv.Name = "dgv"
        Me.dgv.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.White
        Me.dgv.RowTemplate.Height = 24
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv.Size = New System.Drawing.Size(928, 360)
        Me.dgv.TabIndex = 0
        'grpSource
        Me.grpSource.Controls.Add(Me.Panel4)
        Me.grpSource.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpSource.Location = New System.Drawing.Point(18, 6)
        Me.grpSource.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.grpSource.Name = "grpSource"
        Me.grpSource.Size = New System.Drawing.Size(244, 54)
        Me.grpSource.TabIndex = 0
        Me.grpSource.TabStop = False
        Me.grpSource.Text = "TIP Analysis Year"
        'Panel4
        Me.Panel4.Controls.Add(Me.lblTIPAnalysisFiscalYear)
        Me.Panel4.Controls.Add(Me.chkTIPAnalysis)
        Me.Panel4.Controls.Add(Me.lblFiscalYear)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel4.Location = New System.Drawing.Point(3, 16)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(238, 35)
        Me.Panel4.TabIndex = 0
        'chkTIPAnalysis
        Me.chkTIPAnalysis.AutoSize = True
        Me.chkTIPAnalysis.Location = New System.Drawing.Point(8, 8)
        Me.chkTIPAnalysis.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.chkTIPAnalysis.Name = "chkTIPAnalysis"
        Me.chkTIPAnalysis.Size = New System.Drawing.Size(84, 17)
        Me.chkTIPAnalysis.TabIndex = 0
        Me.chkTIPAnalysis.Text = "TIP Analysis"
        Me.chkTIPAnalysis.UseVisualStyleBackColor = True
        'lblFiscalYear
        Me.lblFiscalYear.AutoSize = True
        Me.lblFiscalYear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFiscalYear.Location = New System.Drawing.Point(111, 9)
        Me.lblFiscalYear.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFiscalYear.Name = "lblFiscalYear"
        Me.lblFiscalYear.Size = New System.Drawing.Size(59, 13)
        Me.lblFiscalYear.TabIndex = 1
        Me.lblFiscalYear.Text = "Fiscal Year"
        'lblTIPAnalysisFiscalYear
        Me.lblTIPAnalysisFiscalYear.AutoSize = True
        Me.lblTIPAnalysisFiscalYear.Location = New System.Drawing.Point(175, 9)
        Me.lblTIPAnalysisFiscalYear.Name = "lblTIPAnalysisFiscalYear"
        Me.lblTIPAnalysisFiscalYear.Size = New System.Drawing.Size(37, 13)
        Me.lblTIPAnalysisFiscalYear.TabIndex = 2
        Me.lblTIPAnalysisFiscalYear.Text = "          "
        'frmHiRisk_Analysis
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(971, 643)
        Me.Controls.Add(Me.grpSource)
        Me.Controls.Add(Me.lblRiskCalculations)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblHiRiskPerc)
        Me.Controls.Add(Me.btnCalc)
        Me.Controls.Add(Me.lblVendorsNum)
        Me.Controls.Add(Me.lblHiRiskNum)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox3)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(987, 597)
        Me.Name = "frmHiRisk_Analysis"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Tag = " "
        Me.Text = " High Risk Analysis"
        Me.cmnuDgv.ResumeLayout(False)
        Me.grpFilter.ResumeLayout(False)
        Me.grpFilter.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSource.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
