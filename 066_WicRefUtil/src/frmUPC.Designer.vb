<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUPC
	Inherits DRALENIA.BPDS.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraMaskedEdit6Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraMaskedEdit7Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraMaskedEdit7Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUPC))
        Dim UltraMaskedEdit3Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim UltraMaskedEdit4Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.pnlFirst = New System.Windows.Forms.Panel
        Me.umeUPC = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.lblMultiEditIsAllowable = New System.Windows.Forms.Label
        Me.cboDistributionItem = New System.Windows.Forms.ComboBox
        Me.lblMultiEditIsPlu = New System.Windows.Forms.Label
        Me.txtUofM = New System.Windows.Forms.TextBox
        Me.lblFoodDistItem = New System.Windows.Forms.Label
        Me.lblQuantity = New System.Windows.Forms.Label
        Me.umeQuantity = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umePackageSize = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblPackageSize = New System.Windows.Forms.Label
        Me.lblExpirationDate = New System.Windows.Forms.Label
        Me.uccEndDate = New WIC.Windows.Common.CalendarControl
        Me.lblEffectiveDate = New System.Windows.Forms.Label
        Me.uccStartDate = New WIC.Windows.Common.CalendarControl
        Me.chkAllowableInWIC = New System.Windows.Forms.CheckBox
        Me.lblUoM = New System.Windows.Forms.Label
        Me.chkIsPlu = New System.Windows.Forms.CheckBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblUpcCode = New System.Windows.Forms.Label
        Me.cboMultiEditIsPlu = New System.Windows.Forms.ComboBox
        Me.cboMultiEditAllowableInWic = New System.Windows.Forms.ComboBox
        Me.txtUpcNumbers = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.pnlEBT = New System.Windows.Forms.Panel
        Me.lblAplType = New System.Windows.Forms.Label
        Me.lbAplType = New System.Windows.Forms.ListBox
        Me.umeInitialMarValue = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.lblInitialMarValue = New System.Windows.Forms.Label
        Me.lblCalcMethod = New System.Windows.Forms.Label
        Me.cboCalcMethod = New System.Windows.Forms.ComboBox
        Me.cboUnitOfMeasure = New System.Windows.Forms.ComboBox
        Me.lblEbtUoM = New System.Windows.Forms.Label
        Me.chkManuallyAuthorized = New System.Windows.Forms.CheckBox
        Me.umeItemPrice = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.txtShortDescription = New System.Windows.Forms.TextBox
        Me.txtUpcLength = New System.Windows.Forms.TextBox
        Me.cboPriceType = New System.Windows.Forms.ComboBox
        Me.cboProductStatus = New System.Windows.Forms.ComboBox
        Me.cboBenefitUnit = New System.Windows.Forms.ComboBox
        Me.cboSubcategory = New System.Windows.Forms.ComboBox
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.chkApplyToBroadband = New System.Windows.Forms.CheckBox
        Me.chkPrescriptionRequired = New System.Windows.Forms.CheckBox
        Me.chkRebateItem = New System.Windows.Forms.CheckBox
        Me.lblShortDescription = New System.Windows.Forms.Label
        Me.lblItemPrice = New System.Windows.Forms.Label
        Me.lblUpcLength = New System.Windows.Forms.Label
        Me.lblProductStatus = New System.Windows.Forms.Label
        Me.lblPriceType = New System.Windows.Forms.Label
        Me.lblBenefitUnit = New System.Windows.Forms.Label
        Me.lblSubcategory = New System.Windows.Forms.Label
        Me.lblCategory = New System.Windows.Forms.Label
        Me.panelEditMultiple = New System.Windows.Forms.Panel
        Me.cboMultiEditAllowManualAuthorization = New System.Windows.Forms.ComboBox
        Me.cboMultiEditApplyToBroadband = New System.Windows.Forms.ComboBox
        Me.cboMultiEditPrescriptionRequired = New System.Windows.Forms.ComboBox
        Me.cboMultiEditRebateItem = New System.Windows.Forms.ComboBox
        Me.lblMultiEditAllowManualAuthorization = New System.Windows.Forms.Label
        Me.lblMultiEditBroadband = New System.Windows.Forms.Label
        Me.lblMultiEditPrescriptionRequired = New System.Windows.Forms.Label
        Me.lblMultiEditRebateItem = New System.Windows.Forms.Label
        Me.pnlFirst.SuspendLayout()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEBT.SuspendLayout()
        Me.panelEditMultiple.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlFirst
        '
        Me.pnlFirst.Controls.Add(Me.umeUPC)
        Me.pnlFirst.Controls.Add(Me.lblMultiEditIsAllowable)
        Me.pnlFirst.Controls.Add(Me.cboDistributionItem)
        Me.pnlFirst.Controls.Add(Me.lblMultiEditIsPlu)
        Me.pnlFirst.Controls.Add(Me.txtUofM)
        Me.pnlFirst.Controls.Add(Me.lblFoodDistItem)
        Me.pnlFirst.Controls.Add(Me.lblQuantity)
        Me.pnlFirst.Controls.Add(Me.umeQuantity)
        Me.pnlFirst.Controls.Add(Me.umePackageSize)
        Me.pnlFirst.Controls.Add(Me.txtDescription)
        Me.pnlFirst.Controls.Add(Me.lblPackageSize)
        Me.pnlFirst.Controls.Add(Me.lblExpirationDate)
        Me.pnlFirst.Controls.Add(Me.uccEndDate)
        Me.pnlFirst.Controls.Add(Me.lblEffectiveDate)
        Me.pnlFirst.Controls.Add(Me.uccStartDate)
        Me.pnlFirst.Controls.Add(Me.chkAllowableInWIC)
        Me.pnlFirst.Controls.Add(Me.lblUoM)
        Me.pnlFirst.Controls.Add(Me.chkIsPlu)
        Me.pnlFirst.Controls.Add(Me.lblDescription)
        Me.pnlFirst.Controls.Add(Me.lblUpcCode)
        Me.pnlFirst.Controls.Add(Me.cboMultiEditIsPlu)
        Me.pnlFirst.Controls.Add(Me.cboMultiEditAllowableInWic)
        Me.pnlFirst.Controls.Add(Me.txtUpcNumbers)
        Me.pnlFirst.Location = New System.Drawing.Point(0, 8)
        Me.pnlFirst.Name = "pnlFirst"
        Me.pnlFirst.Size = New System.Drawing.Size(588, 284)
        Me.pnlFirst.TabIndex = 0
        Me.pnlFirst.Tag = "PanelOne"
        '
        'umeUPC
        '
        UltraMaskedEdit6Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        UltraMaskedEdit6Appearance.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeUPC.Appearance = UltraMaskedEdit6Appearance
        Me.umeUPC.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeUPC.InputMask = "99999999999999999"
        Me.umeUPC.Location = New System.Drawing.Point(124, 16)
        Me.umeUPC.Name = "umeUPC"
        Me.umeUPC.Size = New System.Drawing.Size(176, 20)
        Me.umeUPC.TabIndex = 0
        '
        'lblMultiEditIsAllowable
        '
        Me.lblMultiEditIsAllowable.Location = New System.Drawing.Point(1, 178)
        Me.lblMultiEditIsAllowable.Name = "lblMultiEditIsAllowable"
        Me.lblMultiEditIsAllowable.Size = New System.Drawing.Size(119, 23)
        Me.lblMultiEditIsAllowable.TabIndex = 47
        Me.lblMultiEditIsAllowable.Text = "Is Allowable in WIC"
        Me.lblMultiEditIsAllowable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMultiEditIsAllowable.Visible = False
        '
        'cboDistributionItem
        '
        Me.cboDistributionItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDistributionItem.Location = New System.Drawing.Point(124, 261)
        Me.cboDistributionItem.Name = "cboDistributionItem"
        Me.cboDistributionItem.Size = New System.Drawing.Size(408, 21)
        Me.cboDistributionItem.TabIndex = 12
        '
        'lblMultiEditIsPlu
        '
        Me.lblMultiEditIsPlu.Location = New System.Drawing.Point(46, 150)
        Me.lblMultiEditIsPlu.Name = "lblMultiEditIsPlu"
        Me.lblMultiEditIsPlu.Size = New System.Drawing.Size(74, 23)
        Me.lblMultiEditIsPlu.TabIndex = 46
        Me.lblMultiEditIsPlu.Text = "Is a PLU"
        Me.lblMultiEditIsPlu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMultiEditIsPlu.Visible = False
        '
        'txtUofM
        '
        Me.txtUofM.Location = New System.Drawing.Point(124, 70)
        Me.txtUofM.MaxLength = 6
        Me.txtUofM.Name = "txtUofM"
        Me.txtUofM.Size = New System.Drawing.Size(56, 20)
        Me.txtUofM.TabIndex = 2
        Me.txtUofM.Tag = "UnitOfMeasureCd"
        '
        'lblFoodDistItem
        '
        Me.lblFoodDistItem.Location = New System.Drawing.Point(-10, 260)
        Me.lblFoodDistItem.Name = "lblFoodDistItem"
        Me.lblFoodDistItem.Size = New System.Drawing.Size(128, 23)
        Me.lblFoodDistItem.TabIndex = 33
        Me.lblFoodDistItem.Text = "Food Distribution Item"
        Me.lblFoodDistItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblQuantity
        '
        Me.lblQuantity.Location = New System.Drawing.Point(-2, 123)
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Size = New System.Drawing.Size(120, 23)
        Me.lblQuantity.TabIndex = 31
        Me.lblQuantity.Text = "Quantity"
        Me.lblQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeQuantity
        '
        UltraMaskedEdit7Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        UltraMaskedEdit7Appearance.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        UltraMaskedEdit7Appearance.TextHAlignAsString = "Right"
        Me.umeQuantity.Appearance = UltraMaskedEdit7Appearance
        Me.umeQuantity.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeQuantity.InputMask = "nnn.nn"
        Me.umeQuantity.Location = New System.Drawing.Point(124, 124)
        Me.umeQuantity.Name = "umeQuantity"
        Me.umeQuantity.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeQuantity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.umeQuantity.Size = New System.Drawing.Size(56, 20)
        Me.umeQuantity.TabIndex = 5
        Me.umeQuantity.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.umeQuantity.Tag = "Quantity"
        '
        'umePackageSize
        '
        UltraMaskedEdit7Appearance2.ForeColor = System.Drawing.SystemColors.WindowText
        UltraMaskedEdit7Appearance2.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        UltraMaskedEdit7Appearance2.TextHAlignAsString = "Right"
        Me.umePackageSize.Appearance = UltraMaskedEdit7Appearance2
        Me.umePackageSize.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umePackageSize.InputMask = "nnn.nn"
        Me.umePackageSize.Location = New System.Drawing.Point(124, 97)
        Me.umePackageSize.Name = "umePackageSize"
        Me.umePackageSize.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umePackageSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.umePackageSize.Size = New System.Drawing.Size(56, 20)
        Me.umePackageSize.TabIndex = 4
        Me.umePackageSize.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.umePackageSize.Tag = "PackageSize"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(124, 43)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(328, 20)
        Me.txtDescription.TabIndex = 1
        Me.txtDescription.Tag = "UpcDescription"
        '
        'lblPackageSize
        '
        Me.lblPackageSize.Location = New System.Drawing.Point(-2, 96)
        Me.lblPackageSize.Name = "lblPackageSize"
        Me.lblPackageSize.Size = New System.Drawing.Size(120, 23)
        Me.lblPackageSize.TabIndex = 21
        Me.lblPackageSize.Text = "Package Size"
        Me.lblPackageSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblExpirationDate
        '
        Me.lblExpirationDate.Location = New System.Drawing.Point(14, 232)
        Me.lblExpirationDate.Name = "lblExpirationDate"
        Me.lblExpirationDate.Size = New System.Drawing.Size(104, 23)
        Me.lblExpirationDate.TabIndex = 13
        Me.lblExpirationDate.Text = "End Date"
        Me.lblExpirationDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccEndDate
        '
        Appearance8.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance8.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccEndDate.Appearance = Appearance8
        Me.uccEndDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEndDate.CausesValidation = False
        Me.uccEndDate.DateButtons.Add(DateButton2)
        Me.uccEndDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccEndDate.Location = New System.Drawing.Point(124, 233)
        Me.uccEndDate.Name = "uccEndDate"
        Me.uccEndDate.NonAutoSizeHeight = 24
        Me.uccEndDate.NullDateLabel = ""
        Me.uccEndDate.Size = New System.Drawing.Size(88, 21)
        Me.uccEndDate.TabIndex = 11
        Me.uccEndDate.Tag = "ExpirationDate"
        Me.uccEndDate.Value = CType(resources.GetObject("uccEndDate.Value"), Object)
        '
        'lblEffectiveDate
        '
        Me.lblEffectiveDate.Location = New System.Drawing.Point(14, 204)
        Me.lblEffectiveDate.Name = "lblEffectiveDate"
        Me.lblEffectiveDate.Size = New System.Drawing.Size(104, 23)
        Me.lblEffectiveDate.TabIndex = 11
        Me.lblEffectiveDate.Text = "Start Date"
        Me.lblEffectiveDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccStartDate
        '
        UltraMaskedEdit3Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        UltraMaskedEdit3Appearance.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccStartDate.Appearance = UltraMaskedEdit3Appearance
        Me.uccStartDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccStartDate.CausesValidation = False
        Me.uccStartDate.DateButtons.Add(DateButton1)
        Me.uccStartDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccStartDate.Location = New System.Drawing.Point(124, 205)
        Me.uccStartDate.Name = "uccStartDate"
        Me.uccStartDate.NonAutoSizeHeight = 24
        Me.uccStartDate.NullDateLabel = ""
        Me.uccStartDate.Size = New System.Drawing.Size(88, 21)
        Me.uccStartDate.TabIndex = 10
        Me.uccStartDate.Tag = "StartDate"
        Me.uccStartDate.Value = CType(resources.GetObject("uccStartDate.Value"), Object)
        '
        'chkAllowableInWIC
        '
        Me.chkAllowableInWIC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAllowableInWIC.Location = New System.Drawing.Point(124, 178)
        Me.chkAllowableInWIC.Name = "chkAllowableInWIC"
        Me.chkAllowableInWIC.Size = New System.Drawing.Size(160, 20)
        Me.chkAllowableInWIC.TabIndex = 7
        Me.chkAllowableInWIC.Tag = "ActiveItem"
        Me.chkAllowableInWIC.Text = "Is Allowable in WIC"
        '
        'lblUoM
        '
        Me.lblUoM.Location = New System.Drawing.Point(-2, 69)
        Me.lblUoM.Name = "lblUoM"
        Me.lblUoM.Size = New System.Drawing.Size(120, 23)
        Me.lblUoM.TabIndex = 7
        Me.lblUoM.Text = "Unit of Measure"
        Me.lblUoM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkIsPlu
        '
        Me.chkIsPlu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIsPlu.Location = New System.Drawing.Point(124, 151)
        Me.chkIsPlu.Name = "chkIsPlu"
        Me.chkIsPlu.Size = New System.Drawing.Size(160, 20)
        Me.chkIsPlu.TabIndex = 6
        Me.chkIsPlu.Tag = "MultipleItems"
        Me.chkIsPlu.Text = "Is a PLU"
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(-2, 42)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(120, 23)
        Me.lblDescription.TabIndex = 4
        Me.lblDescription.Text = "Description of UPC"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUpcCode
        '
        Me.lblUpcCode.Location = New System.Drawing.Point(6, 15)
        Me.lblUpcCode.Name = "lblUpcCode"
        Me.lblUpcCode.Size = New System.Drawing.Size(112, 23)
        Me.lblUpcCode.TabIndex = 2
        Me.lblUpcCode.Text = "UPC"
        Me.lblUpcCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMultiEditIsPlu
        '
        Me.cboMultiEditIsPlu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMultiEditIsPlu.FormattingEnabled = True
        Me.cboMultiEditIsPlu.Items.AddRange(New Object() {"No changes", "Apply Yes to all UPCs", "Apply No to all UPCs"})
        Me.cboMultiEditIsPlu.Location = New System.Drawing.Point(124, 150)
        Me.cboMultiEditIsPlu.Name = "cboMultiEditIsPlu"
        Me.cboMultiEditIsPlu.Size = New System.Drawing.Size(134, 21)
        Me.cboMultiEditIsPlu.TabIndex = 8
        Me.cboMultiEditIsPlu.Tag = "MultiPLU"
        Me.cboMultiEditIsPlu.Visible = False
        '
        'cboMultiEditAllowableInWic
        '
        Me.cboMultiEditAllowableInWic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMultiEditAllowableInWic.FormattingEnabled = True
        Me.cboMultiEditAllowableInWic.Items.AddRange(New Object() {"No changes", "Apply Yes to all UPCs", "Apply No to all UPCs"})
        Me.cboMultiEditAllowableInWic.Location = New System.Drawing.Point(124, 178)
        Me.cboMultiEditAllowableInWic.Name = "cboMultiEditAllowableInWic"
        Me.cboMultiEditAllowableInWic.Size = New System.Drawing.Size(134, 21)
        Me.cboMultiEditAllowableInWic.TabIndex = 9
        Me.cboMultiEditAllowableInWic.Tag = "MultiAllowable"
        Me.cboMultiEditAllowableInWic.Visible = False
        '
        'txtUpcNumbers
        '
        Me.txtUpcNumbers.Location = New System.Drawing.Point(124, 16)
        Me.txtUpcNumbers.Multiline = True
        Me.txtUpcNumbers.Name = "txtUpcNumbers"
        Me.txtUpcNumbers.ReadOnly = True
        Me.txtUpcNumbers.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUpcNumbers.Size = New System.Drawing.Size(427, 48)
        Me.txtUpcNumbers.TabIndex = 0
        Me.txtUpcNumbers.TabStop = False
        Me.txtUpcNumbers.Visible = False
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(399, 526)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 98
        Me.btnSave.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(476, 526)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 99
        Me.btnCancel.Text = "Cancel"
        '
        'pnlEBT
        '
        Me.pnlEBT.Controls.Add(Me.lblAplType)
        Me.pnlEBT.Controls.Add(Me.lbAplType)
        Me.pnlEBT.Controls.Add(Me.umeInitialMarValue)
        Me.pnlEBT.Controls.Add(Me.lblInitialMarValue)
        Me.pnlEBT.Controls.Add(Me.lblCalcMethod)
        Me.pnlEBT.Controls.Add(Me.cboCalcMethod)
        Me.pnlEBT.Controls.Add(Me.cboUnitOfMeasure)
        Me.pnlEBT.Controls.Add(Me.lblEbtUoM)
        Me.pnlEBT.Controls.Add(Me.chkManuallyAuthorized)
        Me.pnlEBT.Controls.Add(Me.umeItemPrice)
        Me.pnlEBT.Controls.Add(Me.txtShortDescription)
        Me.pnlEBT.Controls.Add(Me.txtUpcLength)
        Me.pnlEBT.Controls.Add(Me.cboPriceType)
        Me.pnlEBT.Controls.Add(Me.cboProductStatus)
        Me.pnlEBT.Controls.Add(Me.cboBenefitUnit)
        Me.pnlEBT.Controls.Add(Me.cboSubcategory)
        Me.pnlEBT.Controls.Add(Me.cboCategory)
        Me.pnlEBT.Controls.Add(Me.chkApplyToBroadband)
        Me.pnlEBT.Controls.Add(Me.chkPrescriptionRequired)
        Me.pnlEBT.Controls.Add(Me.chkRebateItem)
        Me.pnlEBT.Controls.Add(Me.lblShortDescription)
        Me.pnlEBT.Controls.Add(Me.lblItemPrice)
        Me.pnlEBT.Controls.Add(Me.lblUpcLength)
        Me.pnlEBT.Controls.Add(Me.lblProductStatus)
        Me.pnlEBT.Controls.Add(Me.lblPriceType)
        Me.pnlEBT.Controls.Add(Me.lblBenefitUnit)
        Me.pnlEBT.Controls.Add(Me.lblSubcategory)
        Me.pnlEBT.Controls.Add(Me.lblCategory)
        Me.pnlEBT.Location = New System.Drawing.Point(0, 268)
        Me.pnlEBT.Name = "pnlEBT"
        Me.pnlEBT.Size = New System.Drawing.Size(576, 252)
        Me.pnlEBT.TabIndex = 1
        '
        'lblAplType
        '
        Me.lblAplType.AutoSize = True
        Me.lblAplType.Location = New System.Drawing.Point(64, 140)
        Me.lblAplType.Name = "lblAplType"
        Me.lblAplType.Size = New System.Drawing.Size(54, 13)
        Me.lblAplType.TabIndex = 44
        Me.lblAplType.Text = "APL Type"
        Me.lblAplType.UseMnemonic = False
        '
        'lbAplType
        '
        Me.lbAplType.FormattingEnabled = True
        Me.lbAplType.Location = New System.Drawing.Point(125, 140)
        Me.lbAplType.Name = "lbAplType"
        Me.lbAplType.Size = New System.Drawing.Size(120, 43)
        Me.lbAplType.TabIndex = 11
        '
        'umeInitialMarValue
        '
        UltraMaskedEdit4Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        UltraMaskedEdit4Appearance.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        UltraMaskedEdit4Appearance.TextHAlignAsString = "Right"
        Me.umeInitialMarValue.Appearance = UltraMaskedEdit4Appearance
        Me.umeInitialMarValue.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeInitialMarValue.InputMask = "nnnn.nn"
        Me.umeInitialMarValue.Location = New System.Drawing.Point(400, 114)
        Me.umeInitialMarValue.Name = "umeInitialMarValue"
        Me.umeInitialMarValue.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeInitialMarValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.umeInitialMarValue.Size = New System.Drawing.Size(56, 20)
        Me.umeInitialMarValue.TabIndex = 10
        Me.umeInitialMarValue.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.umeInitialMarValue.Tag = "InitialMARValue"
        '
        'lblInitialMarValue
        '
        Me.lblInitialMarValue.Location = New System.Drawing.Point(298, 113)
        Me.lblInitialMarValue.Name = "lblInitialMarValue"
        Me.lblInitialMarValue.Size = New System.Drawing.Size(96, 23)
        Me.lblInitialMarValue.TabIndex = 42
        Me.lblInitialMarValue.Text = "Initial MAR Value"
        Me.lblInitialMarValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCalcMethod
        '
        Me.lblCalcMethod.AutoSize = True
        Me.lblCalcMethod.Location = New System.Drawing.Point(22, 189)
        Me.lblCalcMethod.Name = "lblCalcMethod"
        Me.lblCalcMethod.Size = New System.Drawing.Size(98, 13)
        Me.lblCalcMethod.TabIndex = 40
        Me.lblCalcMethod.Text = "Calculation Method"
        '
        'cboCalcMethod
        '
        Me.cboCalcMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCalcMethod.FormattingEnabled = True
        Me.cboCalcMethod.Items.AddRange(New Object() {"Product then Cat/Subcat", "Product Only", "Cat/Subcat Only"})
        Me.cboCalcMethod.Location = New System.Drawing.Point(125, 189)
        Me.cboCalcMethod.Name = "cboCalcMethod"
        Me.cboCalcMethod.Size = New System.Drawing.Size(169, 21)
        Me.cboCalcMethod.TabIndex = 12
        '
        'cboUnitOfMeasure
        '
        Me.cboUnitOfMeasure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnitOfMeasure.FormattingEnabled = True
        Me.cboUnitOfMeasure.Location = New System.Drawing.Point(124, 58)
        Me.cboUnitOfMeasure.MaxDropDownItems = 24
        Me.cboUnitOfMeasure.Name = "cboUnitOfMeasure"
        Me.cboUnitOfMeasure.Size = New System.Drawing.Size(121, 21)
        Me.cboUnitOfMeasure.TabIndex = 5
        Me.cboUnitOfMeasure.Tag = "ddUnitOfMeasureCd"
        '
        'lblEbtUoM
        '
        Me.lblEbtUoM.Location = New System.Drawing.Point(-2, 57)
        Me.lblEbtUoM.Name = "lblEbtUoM"
        Me.lblEbtUoM.Size = New System.Drawing.Size(120, 23)
        Me.lblEbtUoM.TabIndex = 38
        Me.lblEbtUoM.Text = "Unit of Measure"
        Me.lblEbtUoM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkManuallyAuthorized
        '
        Me.chkManuallyAuthorized.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkManuallyAuthorized.Location = New System.Drawing.Point(400, 225)
        Me.chkManuallyAuthorized.Name = "chkManuallyAuthorized"
        Me.chkManuallyAuthorized.Size = New System.Drawing.Size(152, 24)
        Me.chkManuallyAuthorized.TabIndex = 16
        Me.chkManuallyAuthorized.Tag = "ManuallyAuthorized"
        Me.chkManuallyAuthorized.Text = "Allow Manual Authorization"
        '
        'umeItemPrice
        '
        Appearance2.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance2.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Appearance2.TextHAlignAsString = "Right"
        Me.umeItemPrice.Appearance = Appearance2
        Me.umeItemPrice.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeItemPrice.InputMask = "nnnn.nn"
        Me.umeItemPrice.Location = New System.Drawing.Point(400, 30)
        Me.umeItemPrice.Name = "umeItemPrice"
        Me.umeItemPrice.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeItemPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.umeItemPrice.Size = New System.Drawing.Size(56, 20)
        Me.umeItemPrice.TabIndex = 4
        Me.umeItemPrice.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.umeItemPrice.Tag = "ItemPrice"
        '
        'txtShortDescription
        '
        Me.txtShortDescription.Location = New System.Drawing.Point(400, 58)
        Me.txtShortDescription.MaxLength = 24
        Me.txtShortDescription.Name = "txtShortDescription"
        Me.txtShortDescription.Size = New System.Drawing.Size(176, 20)
        Me.txtShortDescription.TabIndex = 6
        Me.txtShortDescription.Tag = "ShortDescription"
        '
        'txtUpcLength
        '
        Me.txtUpcLength.Location = New System.Drawing.Point(124, 114)
        Me.txtUpcLength.MaxLength = 2
        Me.txtUpcLength.Name = "txtUpcLength"
        Me.txtUpcLength.Size = New System.Drawing.Size(56, 20)
        Me.txtUpcLength.TabIndex = 9
        Me.txtUpcLength.Tag = "UpcLength"
        '
        'cboPriceType
        '
        Me.cboPriceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPriceType.FormattingEnabled = True
        Me.cboPriceType.Location = New System.Drawing.Point(400, 2)
        Me.cboPriceType.Name = "cboPriceType"
        Me.cboPriceType.Size = New System.Drawing.Size(146, 21)
        Me.cboPriceType.TabIndex = 2
        Me.cboPriceType.Tag = "PriceType"
        '
        'cboProductStatus
        '
        Me.cboProductStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProductStatus.FormattingEnabled = True
        Me.cboProductStatus.Location = New System.Drawing.Point(400, 86)
        Me.cboProductStatus.Name = "cboProductStatus"
        Me.cboProductStatus.Size = New System.Drawing.Size(121, 21)
        Me.cboProductStatus.TabIndex = 8
        Me.cboProductStatus.Tag = "ProductStatus"
        '
        'cboBenefitUnit
        '
        Me.cboBenefitUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBenefitUnit.FormattingEnabled = True
        Me.cboBenefitUnit.Location = New System.Drawing.Point(124, 86)
        Me.cboBenefitUnit.Name = "cboBenefitUnit"
        Me.cboBenefitUnit.Size = New System.Drawing.Size(121, 21)
        Me.cboBenefitUnit.TabIndex = 7
        Me.cboBenefitUnit.Tag = "BenefitUnit"
        '
        'cboSubcategory
        '
        Me.cboSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubcategory.FormattingEnabled = True
        Me.cboSubcategory.Location = New System.Drawing.Point(124, 30)
        Me.cboSubcategory.Name = "cboSubcategory"
        Me.cboSubcategory.Size = New System.Drawing.Size(199, 21)
        Me.cboSubcategory.TabIndex = 3
        Me.cboSubcategory.Tag = "Subcategory"
        '
        'cboCategory
        '
        Me.cboCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategory.FormattingEnabled = True
        Me.cboCategory.Location = New System.Drawing.Point(124, 2)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(199, 21)
        Me.cboCategory.TabIndex = 1
        Me.cboCategory.Tag = "Category"
        '
        'chkApplyToBroadband
        '
        Me.chkApplyToBroadband.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkApplyToBroadband.Location = New System.Drawing.Point(264, 225)
        Me.chkApplyToBroadband.Name = "chkApplyToBroadband"
        Me.chkApplyToBroadband.Size = New System.Drawing.Size(121, 24)
        Me.chkApplyToBroadband.TabIndex = 15
        Me.chkApplyToBroadband.Tag = "ApplyToBroadband"
        Me.chkApplyToBroadband.Text = "Apply to Broadband"
        '
        'chkPrescriptionRequired
        '
        Me.chkPrescriptionRequired.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPrescriptionRequired.Location = New System.Drawing.Point(124, 225)
        Me.chkPrescriptionRequired.Name = "chkPrescriptionRequired"
        Me.chkPrescriptionRequired.Size = New System.Drawing.Size(129, 24)
        Me.chkPrescriptionRequired.TabIndex = 14
        Me.chkPrescriptionRequired.Tag = "PrescriptionRequired"
        Me.chkPrescriptionRequired.Text = "Prescription Required"
        '
        'chkRebateItem
        '
        Me.chkRebateItem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRebateItem.Location = New System.Drawing.Point(33, 225)
        Me.chkRebateItem.Name = "chkRebateItem"
        Me.chkRebateItem.Size = New System.Drawing.Size(85, 24)
        Me.chkRebateItem.TabIndex = 13
        Me.chkRebateItem.Tag = "RebateItem"
        Me.chkRebateItem.Text = "Rebate Item"
        '
        'lblShortDescription
        '
        Me.lblShortDescription.Location = New System.Drawing.Point(295, 57)
        Me.lblShortDescription.Name = "lblShortDescription"
        Me.lblShortDescription.Size = New System.Drawing.Size(99, 23)
        Me.lblShortDescription.TabIndex = 37
        Me.lblShortDescription.Text = "Short Description"
        Me.lblShortDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblItemPrice
        '
        Me.lblItemPrice.Location = New System.Drawing.Point(328, 29)
        Me.lblItemPrice.Name = "lblItemPrice"
        Me.lblItemPrice.Size = New System.Drawing.Size(66, 23)
        Me.lblItemPrice.TabIndex = 35
        Me.lblItemPrice.Text = "Item Price"
        Me.lblItemPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUpcLength
        '
        Me.lblUpcLength.Location = New System.Drawing.Point(-2, 113)
        Me.lblUpcLength.Name = "lblUpcLength"
        Me.lblUpcLength.Size = New System.Drawing.Size(120, 23)
        Me.lblUpcLength.TabIndex = 33
        Me.lblUpcLength.Text = "UPC Length"
        Me.lblUpcLength.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProductStatus
        '
        Me.lblProductStatus.Location = New System.Drawing.Point(292, 85)
        Me.lblProductStatus.Name = "lblProductStatus"
        Me.lblProductStatus.Size = New System.Drawing.Size(102, 23)
        Me.lblProductStatus.TabIndex = 21
        Me.lblProductStatus.Text = "Product Status"
        Me.lblProductStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPriceType
        '
        Me.lblPriceType.Location = New System.Drawing.Point(325, 1)
        Me.lblPriceType.Name = "lblPriceType"
        Me.lblPriceType.Size = New System.Drawing.Size(69, 23)
        Me.lblPriceType.TabIndex = 19
        Me.lblPriceType.Text = "Price Type"
        Me.lblPriceType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBenefitUnit
        '
        Me.lblBenefitUnit.Location = New System.Drawing.Point(14, 85)
        Me.lblBenefitUnit.Name = "lblBenefitUnit"
        Me.lblBenefitUnit.Size = New System.Drawing.Size(104, 23)
        Me.lblBenefitUnit.TabIndex = 17
        Me.lblBenefitUnit.Text = "Benefit Unit"
        Me.lblBenefitUnit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubcategory
        '
        Me.lblSubcategory.Location = New System.Drawing.Point(14, 29)
        Me.lblSubcategory.Name = "lblSubcategory"
        Me.lblSubcategory.Size = New System.Drawing.Size(104, 23)
        Me.lblSubcategory.TabIndex = 15
        Me.lblSubcategory.Text = "Subcategory"
        Me.lblSubcategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCategory
        '
        Me.lblCategory.Location = New System.Drawing.Point(14, 1)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(104, 23)
        Me.lblCategory.TabIndex = 13
        Me.lblCategory.Text = "Category"
        Me.lblCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panelEditMultiple
        '
        Me.panelEditMultiple.Controls.Add(Me.cboMultiEditAllowManualAuthorization)
        Me.panelEditMultiple.Controls.Add(Me.cboMultiEditApplyToBroadband)
        Me.panelEditMultiple.Controls.Add(Me.cboMultiEditPrescriptionRequired)
        Me.panelEditMultiple.Controls.Add(Me.cboMultiEditRebateItem)
        Me.panelEditMultiple.Controls.Add(Me.lblMultiEditAllowManualAuthorization)
        Me.panelEditMultiple.Controls.Add(Me.lblMultiEditBroadband)
        Me.panelEditMultiple.Controls.Add(Me.lblMultiEditPrescriptionRequired)
        Me.panelEditMultiple.Controls.Add(Me.lblMultiEditRebateItem)
        Me.panelEditMultiple.Location = New System.Drawing.Point(0, 409)
        Me.panelEditMultiple.Name = "panelEditMultiple"
        Me.panelEditMultiple.Size = New System.Drawing.Size(573, 53)
        Me.panelEditMultiple.TabIndex = 2
        Me.panelEditMultiple.Visible = False
        '
        'cboMultiEditAllowManualAuthorization
        '
        Me.cboMultiEditAllowManualAuthorization.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMultiEditAllowManualAuthorization.FormattingEnabled = True
        Me.cboMultiEditAllowManualAuthorization.Items.AddRange(New Object() {"No changes", "Apply Yes to all UPCs", "Apply No to all UPCs"})
        Me.cboMultiEditAllowManualAuthorization.Location = New System.Drawing.Point(399, 28)
        Me.cboMultiEditAllowManualAuthorization.Name = "cboMultiEditAllowManualAuthorization"
        Me.cboMultiEditAllowManualAuthorization.Size = New System.Drawing.Size(134, 21)
        Me.cboMultiEditAllowManualAuthorization.TabIndex = 45
        Me.cboMultiEditAllowManualAuthorization.Tag = "MultiManualAuth"
        '
        'cboMultiEditApplyToBroadband
        '
        Me.cboMultiEditApplyToBroadband.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMultiEditApplyToBroadband.FormattingEnabled = True
        Me.cboMultiEditApplyToBroadband.Items.AddRange(New Object() {"No changes", "Apply Yes to all UPCs", "Apply No to all UPCs"})
        Me.cboMultiEditApplyToBroadband.Location = New System.Drawing.Point(399, 0)
        Me.cboMultiEditApplyToBroadband.Name = "cboMultiEditApplyToBroadband"
        Me.cboMultiEditApplyToBroadband.Size = New System.Drawing.Size(134, 21)
        Me.cboMultiEditApplyToBroadband.TabIndex = 43
        Me.cboMultiEditApplyToBroadband.Tag = "MultiBroadband"
        '
        'cboMultiEditPrescriptionRequired
        '
        Me.cboMultiEditPrescriptionRequired.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMultiEditPrescriptionRequired.FormattingEnabled = True
        Me.cboMultiEditPrescriptionRequired.Items.AddRange(New Object() {"No changes", "Apply Yes to all UPCs", "Apply No to all UPCs"})
        Me.cboMultiEditPrescriptionRequired.Location = New System.Drawing.Point(124, 28)
        Me.cboMultiEditPrescriptionRequired.Name = "cboMultiEditPrescriptionRequired"
        Me.cboMultiEditPrescriptionRequired.Size = New System.Drawing.Size(134, 21)
        Me.cboMultiEditPrescriptionRequired.TabIndex = 44
        Me.cboMultiEditPrescriptionRequired.Tag = "MultiPrescriptionRequired"
        '
        'cboMultiEditRebateItem
        '
        Me.cboMultiEditRebateItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMultiEditRebateItem.FormattingEnabled = True
        Me.cboMultiEditRebateItem.Items.AddRange(New Object() {"No changes", "Apply Yes to all UPCs", "Apply No to all UPCs"})
        Me.cboMultiEditRebateItem.Location = New System.Drawing.Point(124, 0)
        Me.cboMultiEditRebateItem.Name = "cboMultiEditRebateItem"
        Me.cboMultiEditRebateItem.Size = New System.Drawing.Size(134, 21)
        Me.cboMultiEditRebateItem.TabIndex = 42
        Me.cboMultiEditRebateItem.Tag = "MultiRebateItem"
        '
        'lblMultiEditAllowManualAuthorization
        '
        Me.lblMultiEditAllowManualAuthorization.Location = New System.Drawing.Point(243, 28)
        Me.lblMultiEditAllowManualAuthorization.Name = "lblMultiEditAllowManualAuthorization"
        Me.lblMultiEditAllowManualAuthorization.Size = New System.Drawing.Size(151, 23)
        Me.lblMultiEditAllowManualAuthorization.TabIndex = 40
        Me.lblMultiEditAllowManualAuthorization.Text = "Allow Manual Authorization"
        Me.lblMultiEditAllowManualAuthorization.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMultiEditBroadband
        '
        Me.lblMultiEditBroadband.Location = New System.Drawing.Point(274, 0)
        Me.lblMultiEditBroadband.Name = "lblMultiEditBroadband"
        Me.lblMultiEditBroadband.Size = New System.Drawing.Size(120, 23)
        Me.lblMultiEditBroadband.TabIndex = 38
        Me.lblMultiEditBroadband.Text = "Apply to Broadband"
        Me.lblMultiEditBroadband.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMultiEditPrescriptionRequired
        '
        Me.lblMultiEditPrescriptionRequired.Location = New System.Drawing.Point(-1, 28)
        Me.lblMultiEditPrescriptionRequired.Name = "lblMultiEditPrescriptionRequired"
        Me.lblMultiEditPrescriptionRequired.Size = New System.Drawing.Size(119, 23)
        Me.lblMultiEditPrescriptionRequired.TabIndex = 36
        Me.lblMultiEditPrescriptionRequired.Text = "Prescription Required"
        Me.lblMultiEditPrescriptionRequired.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMultiEditRebateItem
        '
        Me.lblMultiEditRebateItem.Location = New System.Drawing.Point(44, 0)
        Me.lblMultiEditRebateItem.Name = "lblMultiEditRebateItem"
        Me.lblMultiEditRebateItem.Size = New System.Drawing.Size(74, 23)
        Me.lblMultiEditRebateItem.TabIndex = 34
        Me.lblMultiEditRebateItem.Text = "Rebate Item"
        Me.lblMultiEditRebateItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmUPC
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(586, 561)
        Me.Controls.Add(Me.pnlFirst)
        Me.Controls.Add(Me.pnlEBT)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.panelEditMultiple)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUPC"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnlFirst.ResumeLayout(False)
        Me.pnlFirst.PerformLayout()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEBT.ResumeLayout(False)
        Me.pnlEBT.PerformLayout()
        Me.panelEditMultiple.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

	Friend WithEvents lblEffectiveDate As System.Windows.Forms.Label
	Friend WithEvents lblExpirationDate As System.Windows.Forms.Label
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents pnlFirst As System.Windows.Forms.Panel
	Friend WithEvents txtDescription As System.Windows.Forms.TextBox
	Friend WithEvents lblDescription As System.Windows.Forms.Label
	Friend WithEvents lblUpcCode As System.Windows.Forms.Label
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
	Friend WithEvents lblFoodDistItem As System.Windows.Forms.Label
	Friend WithEvents umePackageSize As WIC.Windows.Common.UltraMaskedEditControl
    Protected WithEvents uccEndDate As WIC.Windows.Common.CalendarControl
    Protected WithEvents uccStartDate As WIC.Windows.Common.CalendarControl
	Friend WithEvents chkAllowableInWIC As System.Windows.Forms.CheckBox
	Friend WithEvents chkIsPlu As System.Windows.Forms.CheckBox
	Friend WithEvents txtUofM As System.Windows.Forms.TextBox
	Friend WithEvents cboDistributionItem As System.Windows.Forms.ComboBox
	Friend WithEvents umeQuantity As WIC.Windows.Common.UltraMaskedEditControl
	Friend WithEvents btnSave As System.Windows.Forms.Button
	Friend WithEvents lblQuantity As System.Windows.Forms.Label
	Friend WithEvents lblPackageSize As System.Windows.Forms.Label
	Friend WithEvents pnlEBT As System.Windows.Forms.Panel
	Friend WithEvents lblBenefitUnit As System.Windows.Forms.Label
	Friend WithEvents lblSubcategory As System.Windows.Forms.Label
	Friend WithEvents lblCategory As System.Windows.Forms.Label
	Friend WithEvents chkApplyToBroadband As System.Windows.Forms.CheckBox
	Friend WithEvents chkPrescriptionRequired As System.Windows.Forms.CheckBox
	Friend WithEvents chkRebateItem As System.Windows.Forms.CheckBox
	Friend WithEvents lblShortDescription As System.Windows.Forms.Label
	Friend WithEvents lblItemPrice As System.Windows.Forms.Label
	Friend WithEvents lblUpcLength As System.Windows.Forms.Label
	Friend WithEvents lblProductStatus As System.Windows.Forms.Label
	Friend WithEvents lblPriceType As System.Windows.Forms.Label
	Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
	Friend WithEvents cboPriceType As System.Windows.Forms.ComboBox
	Friend WithEvents cboProductStatus As System.Windows.Forms.ComboBox
	Friend WithEvents cboBenefitUnit As System.Windows.Forms.ComboBox
	Friend WithEvents cboSubcategory As System.Windows.Forms.ComboBox
	Friend WithEvents txtShortDescription As System.Windows.Forms.TextBox
	Friend WithEvents txtUpcLength As System.Windows.Forms.TextBox
	Friend WithEvents umeItemPrice As WIC.Windows.Common.UltraMaskedEditControl
	Friend WithEvents chkManuallyAuthorized As System.Windows.Forms.CheckBox
	Friend WithEvents cboUnitOfMeasure As System.Windows.Forms.ComboBox
	Friend WithEvents lblEbtUoM As System.Windows.Forms.Label
	Friend WithEvents txtUpcNumbers As System.Windows.Forms.TextBox
	Friend WithEvents panelEditMultiple As System.Windows.Forms.Panel
    Friend WithEvents lblMultiEditAllowManualAuthorization As System.Windows.Forms.Label
    Friend WithEvents lblMultiEditBroadband As System.Windows.Forms.Label
    Friend WithEvents lblMultiEditPrescriptionRequired As System.Windows.Forms.Label
    Friend WithEvents lblMultiEditRebateItem As System.Windows.Forms.Label
    Friend WithEvents cboMultiEditRebateItem As System.Windows.Forms.ComboBox
    Friend WithEvents cboMultiEditAllowManualAuthorization As System.Windows.Forms.ComboBox
    Friend WithEvents cboMultiEditApplyToBroadband As System.Windows.Forms.ComboBox
    Friend WithEvents cboMultiEditPrescriptionRequired As System.Windows.Forms.ComboBox
    Friend WithEvents lblMultiEditIsAllowable As System.Windows.Forms.Label
    Friend WithEvents lblMultiEditIsPlu As System.Windows.Forms.Label
    Friend WithEvents cboMultiEditIsPlu As System.Windows.Forms.ComboBox
    Friend WithEvents cboMultiEditAllowableInWic As System.Windows.Forms.ComboBox
	Friend WithEvents lblCalcMethod As System.Windows.Forms.Label
	Friend WithEvents cboCalcMethod As System.Windows.Forms.ComboBox
	Friend WithEvents umeUPC As WIC.Windows.Common.UltraMaskedEditControl
	Friend WithEvents umeInitialMarValue As WIC.Windows.Common.UltraMaskedEditControl
	Friend WithEvents lblInitialMarValue As System.Windows.Forms.Label
	Friend WithEvents lblAplType As System.Windows.Forms.Label
	Friend WithEvents lbAplType As System.Windows.Forms.ListBox
	Friend WithEvents lblUoM As System.Windows.Forms.Label
End Class
