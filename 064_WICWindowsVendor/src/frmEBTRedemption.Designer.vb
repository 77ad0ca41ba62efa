<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTRedemption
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
    Me.components = New System.ComponentModel.Container()
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim DateButton6 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
    Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim DateButton5 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.gbReport = New System.Windows.Forms.GroupBox()
    Me.btnDown = New System.Windows.Forms.Button()
    Me.btnUp = New System.Windows.Forms.Button()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.lbReportFields = New System.Windows.Forms.ListBox()
    Me.lbAvailableFields = New System.Windows.Forms.ListBox()
    Me.btnRemoveField = New System.Windows.Forms.Button()
    Me.btnAddField = New System.Windows.Forms.Button()
    Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.umeParticipationMonth = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
    Me.Label11 = New System.Windows.Forms.Label()
    Me.cboSubcategory = New System.Windows.Forms.ComboBox()
    Me.cboCategory = New System.Windows.Forms.ComboBox()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.cbApplyCutOff = New System.Windows.Forms.CheckBox()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.cboVendor = New System.Windows.Forms.ComboBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.cboComplianceBuy = New System.Windows.Forms.ComboBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.GroupBox3 = New System.Windows.Forms.GroupBox()
    Me.rbClaimedVsPaid = New System.Windows.Forms.RadioButton()
    Me.rbUPCCt = New System.Windows.Forms.RadioButton()
    Me.rbRedeemedQty = New System.Windows.Forms.RadioButton()
    Me.rbClaimedAmt = New System.Windows.Forms.RadioButton()
    Me.rbPaidAmt = New System.Windows.Forms.RadioButton()
    Me.rbNone = New System.Windows.Forms.RadioButton()
    Me.btnLoadParameters = New System.Windows.Forms.Button()
    Me.btnPaveParameters = New System.Windows.Forms.Button()
    Me.btnBatchFileSearch = New System.Windows.Forms.Button()
    Me.btnBatchFileExportExcel = New System.Windows.Forms.Button()
    Me.btnClose = New System.Windows.Forms.Button()
    Me.dgvRedemptionData = New System.Windows.Forms.DataGridView()
    Me.btnSaveAsCSV = New System.Windows.Forms.Button()
    Me.cccEnddate = New WIC.Windows.Common.CalendarControl()
    Me.cccStartDate = New WIC.Windows.Common.CalendarControl()
    Me.umeUPCCode = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
    Me.umeCardNumber = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
    Me.gbReport.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    CType(Me.dgvRedemptionData, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cccEnddate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cccStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'gbReport
    '
    Me.gbReport.Controls.Add(Me.btnDown)
    Me.gbReport.Controls.Add(Me.btnUp)
    Me.gbReport.Controls.Add(Me.Label7)
    Me.gbReport.Controls.Add(Me.Label6)
    Me.gbReport.Controls.Add(Me.lbReportFields)
    Me.gbReport.Controls.Add(Me.lbAvailableFields)
    Me.gbReport.Controls.Add(Me.btnRemoveField)
    Me.gbReport.Controls.Add(Me.btnAddField)
    Me.gbReport.Location = New System.Drawing.Point(12, 23)
    Me.gbReport.Name = "gbReport"
    Me.gbReport.Size = New System.Drawing.Size(371, 273)
    Me.gbReport.TabIndex = 0
    Me.gbReport.TabStop = False
    Me.gbReport.Text = "Fields"
    Me.gbReport.UseCompatibleTextRendering = True
    '
    'btnDown
    '
    Me.btnDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnDown.Location = New System.Drawing.Point(328, 101)
    Me.btnDown.Name = "btnDown"
    Me.btnDown.Size = New System.Drawing.Size(34, 34)
    Me.btnDown.TabIndex = 5
    Me.btnDown.UseVisualStyleBackColor = True
    '
    'btnUp
    '
    Me.btnUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnUp.Location = New System.Drawing.Point(328, 60)
    Me.btnUp.Name = "btnUp"
    Me.btnUp.Size = New System.Drawing.Size(34, 34)
    Me.btnUp.TabIndex = 4
    Me.btnUp.UseVisualStyleBackColor = True
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Location = New System.Drawing.Point(223, 12)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(71, 13)
    Me.Label7.TabIndex = 34
    Me.Label7.Text = "Display Fields"
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Location = New System.Drawing.Point(33, 12)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(80, 13)
    Me.Label6.TabIndex = 33
    Me.Label6.Text = "Available Fields"
    '
    'lbReportFields
    '
    Me.lbReportFields.FormattingEnabled = True
    Me.lbReportFields.Location = New System.Drawing.Point(192, 28)
    Me.lbReportFields.Name = "lbReportFields"
    Me.lbReportFields.Size = New System.Drawing.Size(130, 225)
    Me.lbReportFields.TabIndex = 3
    '
    'lbAvailableFields
    '
    Me.lbAvailableFields.FormattingEnabled = True
    Me.lbAvailableFields.Location = New System.Drawing.Point(16, 28)
    Me.lbAvailableFields.Name = "lbAvailableFields"
    Me.lbAvailableFields.Size = New System.Drawing.Size(130, 225)
    Me.lbAvailableFields.TabIndex = 0
    '
    'btnRemoveField
    '
    Me.btnRemoveField.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnRemoveField.Location = New System.Drawing.Point(152, 100)
    Me.btnRemoveField.Name = "btnRemoveField"
    Me.btnRemoveField.Size = New System.Drawing.Size(34, 34)
    Me.btnRemoveField.TabIndex = 2
    Me.btnRemoveField.UseVisualStyleBackColor = True
    '
    'btnAddField
    '
    Me.btnAddField.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnAddField.Location = New System.Drawing.Point(152, 60)
    Me.btnAddField.Name = "btnAddField"
    Me.btnAddField.Size = New System.Drawing.Size(34, 34)
    Me.btnAddField.TabIndex = 1
    Me.btnAddField.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.umeParticipationMonth)
    Me.GroupBox1.Controls.Add(Me.Label11)
    Me.GroupBox1.Controls.Add(Me.cboSubcategory)
    Me.GroupBox1.Controls.Add(Me.cboCategory)
    Me.GroupBox1.Controls.Add(Me.Label10)
    Me.GroupBox1.Controls.Add(Me.Label9)
    Me.GroupBox1.Controls.Add(Me.cccEnddate)
    Me.GroupBox1.Controls.Add(Me.cccStartDate)
    Me.GroupBox1.Controls.Add(Me.umeUPCCode)
    Me.GroupBox1.Controls.Add(Me.umeCardNumber)
    Me.GroupBox1.Controls.Add(Me.cbApplyCutOff)
    Me.GroupBox1.Controls.Add(Me.Label8)
    Me.GroupBox1.Controls.Add(Me.cboVendor)
    Me.GroupBox1.Controls.Add(Me.Label4)
    Me.GroupBox1.Controls.Add(Me.Label5)
    Me.GroupBox1.Controls.Add(Me.Label3)
    Me.GroupBox1.Controls.Add(Me.Label1)
    Me.GroupBox1.Controls.Add(Me.cboComplianceBuy)
    Me.GroupBox1.Controls.Add(Me.Label2)
    Me.GroupBox1.Location = New System.Drawing.Point(389, 23)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(380, 273)
    Me.GroupBox1.TabIndex = 1
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Selection Criteria"
    '
    'umeParticipationMonth
    '
    Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
    Appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
    Me.umeParticipationMonth.Appearance = Appearance1
    Me.umeParticipationMonth.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
    Me.umeParticipationMonth.InputMask = "99/9999"
    Me.umeParticipationMonth.Location = New System.Drawing.Point(117, 244)
    Me.umeParticipationMonth.Name = "umeParticipationMonth"
    Me.umeParticipationMonth.Size = New System.Drawing.Size(48, 20)
    Me.umeParticipationMonth.TabIndex = 8
    Me.umeParticipationMonth.Text = "/"
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Location = New System.Drawing.Point(19, 247)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(98, 13)
    Me.Label11.TabIndex = 34
    Me.Label11.Text = "Participation Month"
    '
    'cboSubcategory
    '
    Me.cboSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboSubcategory.FormattingEnabled = True
    Me.cboSubcategory.Location = New System.Drawing.Point(117, 217)
    Me.cboSubcategory.Name = "cboSubcategory"
    Me.cboSubcategory.Size = New System.Drawing.Size(255, 21)
    Me.cboSubcategory.Sorted = True
    Me.cboSubcategory.TabIndex = 7
    '
    'cboCategory
    '
    Me.cboCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboCategory.FormattingEnabled = True
    Me.cboCategory.Location = New System.Drawing.Point(117, 190)
    Me.cboCategory.Name = "cboCategory"
    Me.cboCategory.Size = New System.Drawing.Size(255, 21)
    Me.cboCategory.Sorted = True
    Me.cboCategory.TabIndex = 6
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Location = New System.Drawing.Point(19, 221)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(67, 13)
    Me.Label10.TabIndex = 33
    Me.Label10.Text = "Subcategory"
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Location = New System.Drawing.Point(19, 194)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(49, 13)
    Me.Label9.TabIndex = 32
    Me.Label9.Text = "Category"
    '
    'cbApplyCutOff
    '
    Me.cbApplyCutOff.AutoSize = True
    Me.cbApplyCutOff.Checked = True
    Me.cbApplyCutOff.CheckState = System.Windows.Forms.CheckState.Checked
    Me.cbApplyCutOff.Location = New System.Drawing.Point(189, 247)
    Me.cbApplyCutOff.Name = "cbApplyCutOff"
    Me.cbApplyCutOff.Size = New System.Drawing.Size(183, 17)
    Me.cbApplyCutOff.TabIndex = 9
    Me.cbApplyCutOff.Text = "Apply EBT Processor Cutoff Time"
    Me.cbApplyCutOff.UseVisualStyleBackColor = True
    Me.cbApplyCutOff.Visible = False
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Location = New System.Drawing.Point(19, 167)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(83, 13)
    Me.Label8.TabIndex = 29
    Me.Label8.Text = "UPC/PLU Code"
    '
    'cboVendor
    '
    Me.cboVendor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboVendor.FormattingEnabled = True
    Me.cboVendor.Location = New System.Drawing.Point(117, 80)
    Me.cboVendor.Name = "cboVendor"
    Me.cboVendor.Size = New System.Drawing.Size(135, 21)
    Me.cboVendor.TabIndex = 2
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(19, 30)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(91, 13)
    Me.Label4.TabIndex = 15
    Me.Label4.Text = "Purchase Start Dt"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(19, 57)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(88, 13)
    Me.Label5.TabIndex = 17
    Me.Label5.Text = "Purchase End Dt"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(19, 112)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(79, 13)
    Me.Label3.TabIndex = 28
    Me.Label3.Text = "Purchase Type"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(19, 84)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(41, 13)
    Me.Label1.TabIndex = 22
    Me.Label1.Text = "Vendor"
    '
    'cboComplianceBuy
    '
    Me.cboComplianceBuy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboComplianceBuy.FormattingEnabled = True
    Me.cboComplianceBuy.Items.AddRange(New Object() {"All Purchases", "Part Purchases Only", "Comp Buys Only"})
    Me.cboComplianceBuy.Location = New System.Drawing.Point(117, 108)
    Me.cboComplianceBuy.Name = "cboComplianceBuy"
    Me.cboComplianceBuy.Size = New System.Drawing.Size(135, 21)
    Me.cboComplianceBuy.TabIndex = 3
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(19, 140)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(69, 13)
    Me.Label2.TabIndex = 25
    Me.Label2.Text = "Card Number"
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.rbClaimedVsPaid)
    Me.GroupBox3.Controls.Add(Me.rbUPCCt)
    Me.GroupBox3.Controls.Add(Me.rbRedeemedQty)
    Me.GroupBox3.Controls.Add(Me.rbClaimedAmt)
    Me.GroupBox3.Controls.Add(Me.rbPaidAmt)
    Me.GroupBox3.Controls.Add(Me.rbNone)
    Me.GroupBox3.Location = New System.Drawing.Point(775, 23)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(147, 273)
    Me.GroupBox3.TabIndex = 2
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Text = "Summary Options"
    '
    'rbClaimedVsPaid
    '
    Me.rbClaimedVsPaid.AutoSize = True
    Me.rbClaimedVsPaid.Location = New System.Drawing.Point(16, 185)
    Me.rbClaimedVsPaid.Name = "rbClaimedVsPaid"
    Me.rbClaimedVsPaid.Size = New System.Drawing.Size(100, 17)
    Me.rbClaimedVsPaid.TabIndex = 5
    Me.rbClaimedVsPaid.Text = "Claimed vs Paid"
    Me.rbClaimedVsPaid.UseVisualStyleBackColor = True
    '
    'rbUPCCt
    '
    Me.rbUPCCt.AutoSize = True
    Me.rbUPCCt.Location = New System.Drawing.Point(16, 156)
    Me.rbUPCCt.Name = "rbUPCCt"
    Me.rbUPCCt.Size = New System.Drawing.Size(78, 17)
    Me.rbUPCCt.TabIndex = 4
    Me.rbUPCCt.Text = "UPC Count"
    Me.rbUPCCt.UseVisualStyleBackColor = True
    '
    'rbRedeemedQty
    '
    Me.rbRedeemedQty.AutoSize = True
    Me.rbRedeemedQty.Location = New System.Drawing.Point(16, 124)
    Me.rbRedeemedQty.Name = "rbRedeemedQty"
    Me.rbRedeemedQty.Size = New System.Drawing.Size(119, 17)
    Me.rbRedeemedQty.TabIndex = 3
    Me.rbRedeemedQty.Text = "Redeemed Quantity"
    Me.rbRedeemedQty.UseVisualStyleBackColor = True
    '
    'rbClaimedAmt
    '
    Me.rbClaimedAmt.AutoSize = True
    Me.rbClaimedAmt.Location = New System.Drawing.Point(16, 92)
    Me.rbClaimedAmt.Name = "rbClaimedAmt"
    Me.rbClaimedAmt.Size = New System.Drawing.Size(101, 17)
    Me.rbClaimedAmt.TabIndex = 2
    Me.rbClaimedAmt.Text = "Claimed Amount"
    Me.rbClaimedAmt.UseVisualStyleBackColor = True
    '
    'rbPaidAmt
    '
    Me.rbPaidAmt.AutoSize = True
    Me.rbPaidAmt.Location = New System.Drawing.Point(16, 60)
    Me.rbPaidAmt.Name = "rbPaidAmt"
    Me.rbPaidAmt.Size = New System.Drawing.Size(85, 17)
    Me.rbPaidAmt.TabIndex = 1
    Me.rbPaidAmt.Text = "Paid Amount"
    Me.rbPaidAmt.UseVisualStyleBackColor = True
    '
    'rbNone
    '
    Me.rbNone.AutoSize = True
    Me.rbNone.Checked = True
    Me.rbNone.Location = New System.Drawing.Point(16, 28)
    Me.rbNone.Name = "rbNone"
    Me.rbNone.Size = New System.Drawing.Size(51, 17)
    Me.rbNone.TabIndex = 0
    Me.rbNone.TabStop = True
    Me.rbNone.Text = "None"
    Me.rbNone.UseVisualStyleBackColor = True
    '
    'btnLoadParameters
    '
    Me.btnLoadParameters.Location = New System.Drawing.Point(16, 312)
    Me.btnLoadParameters.Name = "btnLoadParameters"
    Me.btnLoadParameters.Size = New System.Drawing.Size(109, 23)
    Me.btnLoadParameters.TabIndex = 3
    Me.btnLoadParameters.Text = "&Load Parameters"
    Me.btnLoadParameters.UseVisualStyleBackColor = True
    '
    'btnPaveParameters
    '
    Me.btnPaveParameters.Location = New System.Drawing.Point(131, 312)
    Me.btnPaveParameters.Name = "btnPaveParameters"
    Me.btnPaveParameters.Size = New System.Drawing.Size(109, 23)
    Me.btnPaveParameters.TabIndex = 4
    Me.btnPaveParameters.Text = "S&ave Parameters"
    Me.btnPaveParameters.UseVisualStyleBackColor = True
    '
    'btnBatchFileSearch
    '
    Me.btnBatchFileSearch.Location = New System.Drawing.Point(615, 312)
    Me.btnBatchFileSearch.Name = "btnBatchFileSearch"
    Me.btnBatchFileSearch.Size = New System.Drawing.Size(75, 23)
    Me.btnBatchFileSearch.TabIndex = 5
    Me.btnBatchFileSearch.Text = "&Search"
    Me.btnBatchFileSearch.UseVisualStyleBackColor = True
    '
    'btnBatchFileExportExcel
    '
    Me.btnBatchFileExportExcel.Location = New System.Drawing.Point(696, 312)
    Me.btnBatchFileExportExcel.Name = "btnBatchFileExportExcel"
    Me.btnBatchFileExportExcel.Size = New System.Drawing.Size(124, 23)
    Me.btnBatchFileExportExcel.TabIndex = 6
    Me.btnBatchFileExportExcel.Text = "Sa&ve as Spreadsheet"
    Me.btnBatchFileExportExcel.UseVisualStyleBackColor = True
    '
    'btnClose
    '
    Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnClose.Location = New System.Drawing.Point(851, 655)
    Me.btnClose.Name = "btnClose"
    Me.btnClose.Size = New System.Drawing.Size(75, 23)
    Me.btnClose.TabIndex = 9
    Me.btnClose.Text = "Close"
    Me.btnClose.UseVisualStyleBackColor = True
    '
    'dgvRedemptionData
    '
    Me.dgvRedemptionData.AllowUserToAddRows = False
    Me.dgvRedemptionData.AllowUserToDeleteRows = False
    Me.dgvRedemptionData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.dgvRedemptionData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgvRedemptionData.Location = New System.Drawing.Point(16, 355)
    Me.dgvRedemptionData.Name = "dgvRedemptionData"
    Me.dgvRedemptionData.ReadOnly = True
    Me.dgvRedemptionData.RowHeadersVisible = False
    Me.dgvRedemptionData.Size = New System.Drawing.Size(906, 280)
    Me.dgvRedemptionData.StandardTab = True
    Me.dgvRedemptionData.TabIndex = 8
    '
    'btnSaveAsCSV
    '
    Me.btnSaveAsCSV.Location = New System.Drawing.Point(826, 312)
    Me.btnSaveAsCSV.Name = "btnSaveAsCSV"
    Me.btnSaveAsCSV.Size = New System.Drawing.Size(93, 23)
    Me.btnSaveAsCSV.TabIndex = 7
    Me.btnSaveAsCSV.Text = "Save as &CSV"
    Me.btnSaveAsCSV.UseVisualStyleBackColor = True
    '
    'cccEnddate
    '
    Appearance11.ForeColor = System.Drawing.SystemColors.WindowText
    Appearance11.ForeColorDisabled = System.Drawing.SystemColors.GrayText
    Me.cccEnddate.Appearance = Appearance11
    Me.cccEnddate.BackColor = System.Drawing.SystemColors.Window
    Me.cccEnddate.DateButtons.Add(DateButton6)
    Me.cccEnddate.ForeColor = System.Drawing.SystemColors.WindowText
    Me.cccEnddate.Location = New System.Drawing.Point(117, 53)
    Me.cccEnddate.MonthScrollChange = 1
    Me.cccEnddate.Name = "cccEnddate"
    Me.cccEnddate.NonAutoSizeHeight = 21
    Me.cccEnddate.Size = New System.Drawing.Size(135, 21)
    Me.cccEnddate.TabIndex = 31
    Me.cccEnddate.Value = New Date(2013, 1, 9, 0, 0, 0, 0)
    Me.cccEnddate.YearScrollChange = 1
    '
    'cccStartDate
    '
    Appearance12.ForeColor = System.Drawing.SystemColors.WindowText
    Appearance12.ForeColorDisabled = System.Drawing.SystemColors.GrayText
    Me.cccStartDate.Appearance = Appearance12
    Me.cccStartDate.BackColor = System.Drawing.SystemColors.Window
    Me.cccStartDate.DateButtons.Add(DateButton5)
    Me.cccStartDate.ForeColor = System.Drawing.SystemColors.WindowText
    Me.cccStartDate.Location = New System.Drawing.Point(117, 26)
    Me.cccStartDate.MonthScrollChange = 1
    Me.cccStartDate.Name = "cccStartDate"
    Me.cccStartDate.NonAutoSizeHeight = 21
    Me.cccStartDate.Size = New System.Drawing.Size(135, 21)
    Me.cccStartDate.TabIndex = 30
    Me.cccStartDate.Value = New Date(2013, 1, 9, 0, 0, 0, 0)
    Me.cccStartDate.YearScrollChange = 1
    '
    'umeUPCCode
    '
    Appearance3.ForeColor = System.Drawing.SystemColors.WindowText
    Appearance3.ForeColorDisabled = System.Drawing.SystemColors.GrayText
    Me.umeUPCCode.Appearance = Appearance3
    Me.umeUPCCode.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
    Me.umeUPCCode.InputMask = "99999999999999999999"
    Me.umeUPCCode.Location = New System.Drawing.Point(117, 163)
    Me.umeUPCCode.Name = "umeUPCCode"
    Me.umeUPCCode.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.umeUPCCode.Size = New System.Drawing.Size(135, 20)
    Me.umeUPCCode.TabIndex = 5
    '
    'umeCardNumber
    '
    Appearance4.ForeColor = System.Drawing.SystemColors.WindowText
    Appearance4.ForeColorDisabled = System.Drawing.SystemColors.GrayText
    Me.umeCardNumber.Appearance = Appearance4
    Me.umeCardNumber.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
    Me.umeCardNumber.InputMask = "9999999999999999"
    Me.umeCardNumber.Location = New System.Drawing.Point(117, 136)
    Me.umeCardNumber.Name = "umeCardNumber"
    Me.umeCardNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.umeCardNumber.Size = New System.Drawing.Size(135, 20)
    Me.umeCardNumber.TabIndex = 4
    '
    'frmEBTRedemption
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.btnClose
    Me.ClientSize = New System.Drawing.Size(938, 690)
    Me.Controls.Add(Me.btnSaveAsCSV)
    Me.Controls.Add(Me.dgvRedemptionData)
    Me.Controls.Add(Me.btnClose)
    Me.Controls.Add(Me.btnBatchFileExportExcel)
    Me.Controls.Add(Me.btnBatchFileSearch)
    Me.Controls.Add(Me.btnPaveParameters)
    Me.Controls.Add(Me.btnLoadParameters)
    Me.Controls.Add(Me.GroupBox3)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.gbReport)
    Me.MinimumSize = New System.Drawing.Size(946, 650)
    Me.Name = "frmEBTRedemption"
    Me.HelpProvider1.SetShowHelp(Me, True)
    Me.Text = "EBT Redemption Data"
    Me.gbReport.ResumeLayout(False)
    Me.gbReport.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    CType(Me.dgvRedemptionData, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cccEnddate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cccStartDate, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents gbReport As System.Windows.Forms.GroupBox
  Friend WithEvents btnDown As System.Windows.Forms.Button
  Friend WithEvents btnUp As System.Windows.Forms.Button
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents lbReportFields As System.Windows.Forms.ListBox
  Friend WithEvents lbAvailableFields As System.Windows.Forms.ListBox
  Friend WithEvents btnRemoveField As System.Windows.Forms.Button
  Friend WithEvents btnAddField As System.Windows.Forms.Button
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents cbApplyCutOff As System.Windows.Forms.CheckBox
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents cboVendor As System.Windows.Forms.ComboBox
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents cboComplianceBuy As System.Windows.Forms.ComboBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents rbClaimedVsPaid As System.Windows.Forms.RadioButton
  Friend WithEvents rbUPCCt As System.Windows.Forms.RadioButton
  Friend WithEvents rbRedeemedQty As System.Windows.Forms.RadioButton
  Friend WithEvents rbClaimedAmt As System.Windows.Forms.RadioButton
  Friend WithEvents rbPaidAmt As System.Windows.Forms.RadioButton
  Friend WithEvents rbNone As System.Windows.Forms.RadioButton
  Friend WithEvents btnLoadParameters As System.Windows.Forms.Button
  Friend WithEvents btnPaveParameters As System.Windows.Forms.Button
  Friend WithEvents btnBatchFileSearch As System.Windows.Forms.Button
  Friend WithEvents btnBatchFileExportExcel As System.Windows.Forms.Button
  Friend WithEvents btnClose As System.Windows.Forms.Button
  Friend WithEvents dgvRedemptionData As System.Windows.Forms.DataGridView
  Friend WithEvents umeCardNumber As WIC.Windows.Common.UltraMaskedEditControl
  Friend WithEvents umeUPCCode As WIC.Windows.Common.UltraMaskedEditControl
  Friend WithEvents cccStartDate As WIC.Windows.Common.CalendarControl
  Friend WithEvents cccEnddate As WIC.Windows.Common.CalendarControl
  Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
  Friend WithEvents cboSubcategory As System.Windows.Forms.ComboBox
  Friend WithEvents btnSaveAsCSV As System.Windows.Forms.Button
  Friend WithEvents umeParticipationMonth As WIC.Windows.Common.UltraMaskedEditControl
  Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
