Partial Class frmFoodItemWizardStep1
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cboBaseFoodCategory As System.Windows.Forms.ComboBox
    Friend WithEvents chkMultipleItems As System.Windows.Forms.CheckBox
    Friend WithEvents umeNumberInCase As WIC.Windows.Common.UltraMaskedEditControl
    Protected WithEvents uccEffectiveDate As WIC.Windows.Common.HaloSafe.UltraCalendarCombo
    Friend WithEvents lblEffectiveDate As System.Windows.Forms.Label
    Friend WithEvents lblExpirationDate As System.Windows.Forms.Label
    Protected WithEvents uccExpirationDate As WIC.Windows.Common.HaloSafe.UltraCalendarCombo
    Friend WithEvents chkProrate As System.Windows.Forms.CheckBox
    Friend WithEvents cboDistributionRule As System.Windows.Forms.ComboBox
    Friend WithEvents cboFoodInstrumentNumber As System.Windows.Forms.ComboBox
    Friend WithEvents lblFoodInstrumentNumber As System.Windows.Forms.Label
    Friend WithEvents cboUOM As System.Windows.Forms.ComboBox
    Friend WithEvents lblQuantityInContainer As System.Windows.Forms.Label
    Friend WithEvents chkHasRebateContract As System.Windows.Forms.CheckBox
    Friend WithEvents cboRebateContract As System.Windows.Forms.ComboBox
    Friend WithEvents btnNext As MnemonicButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblUOM As System.Windows.Forms.Label
    Friend WithEvents lblDistributionRule As System.Windows.Forms.Label
    Friend WithEvents lblNumberInCase As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblBaseFoodCategory As System.Windows.Forms.Label
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents uneContainerFormulationUnits As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents umeFormulaYield As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents chkNeedsRx As System.Windows.Forms.CheckBox
    Friend WithEvents lblFormulaYield As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFoodItemWizardStep1))
        DateButton2 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.chkNeedsRx = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.umeFormulaYield = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblFormulaYield = New System.Windows.Forms.Label
        Me.uneContainerFormulationUnits = New WIC.Windows.Common.UltraMaskedEditControl
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.cboRebateContract = New System.Windows.Forms.ComboBox
        Me.chkHasRebateContract = New System.Windows.Forms.CheckBox
        Me.lblQuantityInContainer = New System.Windows.Forms.Label
        Me.cboUOM = New System.Windows.Forms.ComboBox
        Me.lblUOM = New System.Windows.Forms.Label
        Me.cboFoodInstrumentNumber = New System.Windows.Forms.ComboBox
        Me.lblFoodInstrumentNumber = New System.Windows.Forms.Label
        Me.cboDistributionRule = New System.Windows.Forms.ComboBox
        Me.lblDistributionRule = New System.Windows.Forms.Label
        Me.chkProrate = New System.Windows.Forms.CheckBox
        Me.lblExpirationDate = New System.Windows.Forms.Label
        Me.uccExpirationDate = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo
        Me.lblEffectiveDate = New System.Windows.Forms.Label
        Me.uccEffectiveDate = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.umeNumberInCase = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblNumberInCase = New System.Windows.Forms.Label
        Me.chkMultipleItems = New System.Windows.Forms.CheckBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.cboBaseFoodCategory = New System.Windows.Forms.ComboBox
        Me.lblBaseFoodCategory = New System.Windows.Forms.Label
        Me.btnNext = New MnemonicButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnPrevious = New MnemonicButton
        Me.cboMilkSubstitution = New System.Windows.Forms.ComboBox
        Me.lblMilkSubstitution = New System.Windows.Forms.Label
        Me.lblUoMDesc = New System.Windows.Forms.Label
        Me.nudQty = New System.Windows.Forms.NumericUpDown
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboProrationRule = New System.Windows.Forms.ComboBox
        Me.lblProrationRule = New System.Windows.Forms.Label
        Me.lblMinimumProrateQty = New System.Windows.Forms.Label
        Me.chkMinimumProration = New System.Windows.Forms.CheckBox
        Me.umeMinimumProrateQty = New WIC.Windows.Common.UltraMaskedEditControl
        CType(Me.uccExpirationDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudQty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkNeedsRx
        '
        Me.chkNeedsRx.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNeedsRx.Location = New System.Drawing.Point(331, 172)
        Me.chkNeedsRx.Name = "chkNeedsRx"
        Me.chkNeedsRx.Size = New System.Drawing.Size(160, 24)
        Me.chkNeedsRx.TabIndex = 5
        Me.chkNeedsRx.Tag = "NeedsRx"
        Me.chkNeedsRx.Text = "Requires Medical Prescription"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(251, 427)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "fl. oz."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'umeFormulaYield
        '
        Me.umeFormulaYield.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Double
        Me.umeFormulaYield.Enabled = False
        Me.umeFormulaYield.InputMask = "nnnn.nn"
        Me.umeFormulaYield.Location = New System.Drawing.Point(195, 427)
        Me.umeFormulaYield.Name = "umeFormulaYield"
        Me.umeFormulaYield.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeFormulaYield.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.umeFormulaYield.Size = New System.Drawing.Size(56, 20)
        Me.umeFormulaYield.TabIndex = 13
        Me.umeFormulaYield.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.umeFormulaYield.Tag = "FormulaYield"
        '
        'lblFormulaYield
        '
        Me.lblFormulaYield.Location = New System.Drawing.Point(11, 427)
        Me.lblFormulaYield.Name = "lblFormulaYield"
        Me.lblFormulaYield.Size = New System.Drawing.Size(176, 23)
        Me.lblFormulaYield.TabIndex = 23
        Me.lblFormulaYield.Text = "Formula Reconstituted Yield"
        Me.lblFormulaYield.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uneContainerFormulationUnits
        '
        Me.uneContainerFormulationUnits.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Double
        Me.uneContainerFormulationUnits.InputMask = "nnnn.nn"
        Me.uneContainerFormulationUnits.Location = New System.Drawing.Point(193, 369)
        Me.uneContainerFormulationUnits.Name = "uneContainerFormulationUnits"
        Me.uneContainerFormulationUnits.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneContainerFormulationUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uneContainerFormulationUnits.Size = New System.Drawing.Size(56, 20)
        Me.uneContainerFormulationUnits.TabIndex = 11
        Me.uneContainerFormulationUnits.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.uneContainerFormulationUnits.Tag = "InitialQuantity"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(193, 69)
        Me.txtDescription.MaxLength = 60
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(416, 20)
        Me.txtDescription.TabIndex = 1
        Me.txtDescription.Tag = "Description"
        '
        'cboRebateContract
        '
        Me.cboRebateContract.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRebateContract.Location = New System.Drawing.Point(347, 469)
        Me.cboRebateContract.Name = "cboRebateContract"
        Me.cboRebateContract.Size = New System.Drawing.Size(262, 21)
        Me.cboRebateContract.TabIndex = 15
        Me.cboRebateContract.Tag = "RebateContract"
        '
        'chkHasRebateContract
        '
        Me.chkHasRebateContract.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkHasRebateContract.Location = New System.Drawing.Point(195, 469)
        Me.chkHasRebateContract.Name = "chkHasRebateContract"
        Me.chkHasRebateContract.Size = New System.Drawing.Size(144, 24)
        Me.chkHasRebateContract.TabIndex = 18
        Me.chkHasRebateContract.Tag = "HasRebateContract"
        Me.chkHasRebateContract.Text = "Has Rebate Contract"
        '
        'lblQuantityInContainer
        '
        Me.lblQuantityInContainer.Location = New System.Drawing.Point(9, 369)
        Me.lblQuantityInContainer.Name = "lblQuantityInContainer"
        Me.lblQuantityInContainer.Size = New System.Drawing.Size(176, 23)
        Me.lblQuantityInContainer.TabIndex = 21
        Me.lblQuantityInContainer.Text = "Container Formulation Units"
        Me.lblQuantityInContainer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboUOM
        '
        Me.cboUOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUOM.Location = New System.Drawing.Point(193, 337)
        Me.cboUOM.Name = "cboUOM"
        Me.cboUOM.Size = New System.Drawing.Size(104, 21)
        Me.cboUOM.TabIndex = 10
        Me.cboUOM.Tag = "UnitOfMeasure"
        '
        'lblUOM
        '
        Me.lblUOM.Location = New System.Drawing.Point(17, 337)
        Me.lblUOM.Name = "lblUOM"
        Me.lblUOM.Size = New System.Drawing.Size(168, 23)
        Me.lblUOM.TabIndex = 19
        Me.lblUOM.Text = "Unit of Measure"
        Me.lblUOM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFoodInstrumentNumber
        '
        Me.cboFoodInstrumentNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFoodInstrumentNumber.Location = New System.Drawing.Point(193, 305)
        Me.cboFoodInstrumentNumber.Name = "cboFoodInstrumentNumber"
        Me.cboFoodInstrumentNumber.Size = New System.Drawing.Size(104, 21)
        Me.cboFoodInstrumentNumber.TabIndex = 9
        Me.cboFoodInstrumentNumber.Tag = "FoodInstrumentNumber"
        '
        'lblFoodInstrumentNumber
        '
        Me.lblFoodInstrumentNumber.Location = New System.Drawing.Point(17, 305)
        Me.lblFoodInstrumentNumber.Name = "lblFoodInstrumentNumber"
        Me.lblFoodInstrumentNumber.Size = New System.Drawing.Size(168, 23)
        Me.lblFoodInstrumentNumber.TabIndex = 17
        Me.lblFoodInstrumentNumber.Text = "Food Instrument Number"
        Me.lblFoodInstrumentNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDistributionRule
        '
        Me.cboDistributionRule.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDistributionRule.Location = New System.Drawing.Point(193, 274)
        Me.cboDistributionRule.Name = "cboDistributionRule"
        Me.cboDistributionRule.Size = New System.Drawing.Size(416, 21)
        Me.cboDistributionRule.TabIndex = 8
        Me.cboDistributionRule.Tag = "DistributionRule"
        '
        'lblDistributionRule
        '
        Me.lblDistributionRule.Location = New System.Drawing.Point(17, 274)
        Me.lblDistributionRule.Name = "lblDistributionRule"
        Me.lblDistributionRule.Size = New System.Drawing.Size(168, 23)
        Me.lblDistributionRule.TabIndex = 15
        Me.lblDistributionRule.Text = "Distribution Rule"
        Me.lblDistributionRule.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkProrate
        '
        Me.chkProrate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkProrate.Location = New System.Drawing.Point(108, 20)
        Me.chkProrate.Name = "chkProrate"
        Me.chkProrate.Size = New System.Drawing.Size(110, 24)
        Me.chkProrate.TabIndex = 0
        Me.chkProrate.Tag = "Prorate"
        Me.chkProrate.Text = "Proration Enabled"
        '
        'lblExpirationDate
        '
        Me.lblExpirationDate.Location = New System.Drawing.Point(9, 239)
        Me.lblExpirationDate.Name = "lblExpirationDate"
        Me.lblExpirationDate.Size = New System.Drawing.Size(176, 23)
        Me.lblExpirationDate.TabIndex = 13
        Me.lblExpirationDate.Text = "Expiration Date"
        Me.lblExpirationDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccExpirationDate
        '
        Me.uccExpirationDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccExpirationDate.CausesValidation = False
        Me.uccExpirationDate.DateButtons.Add(DateButton1)
        Me.uccExpirationDate.Location = New System.Drawing.Point(193, 239)
        Me.uccExpirationDate.Name = "uccExpirationDate"
        Me.uccExpirationDate.NonAutoSizeHeight = 24
        Me.uccExpirationDate.NullDateLabel = ""
        Me.uccExpirationDate.Size = New System.Drawing.Size(88, 21)
        Me.uccExpirationDate.TabIndex = 7
        Me.uccExpirationDate.Tag = "ExpirationDate"
        Me.uccExpirationDate.Value = resources.GetObject("uccExpirationDate.Value")
        '
        'lblEffectiveDate
        '
        Me.lblEffectiveDate.Location = New System.Drawing.Point(9, 207)
        Me.lblEffectiveDate.Name = "lblEffectiveDate"
        Me.lblEffectiveDate.Size = New System.Drawing.Size(176, 23)
        Me.lblEffectiveDate.TabIndex = 11
        Me.lblEffectiveDate.Text = "Effective Date"
        Me.lblEffectiveDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccEffectiveDate
        '
        Me.uccEffectiveDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEffectiveDate.CausesValidation = False
        Me.uccEffectiveDate.DateButtons.Add(DateButton2)
        Me.uccEffectiveDate.Location = New System.Drawing.Point(193, 207)
        Me.uccEffectiveDate.Name = "uccEffectiveDate"
        Me.uccEffectiveDate.NonAutoSizeHeight = 24
        Me.uccEffectiveDate.NullDateLabel = ""
        Me.uccEffectiveDate.Size = New System.Drawing.Size(88, 21)
        Me.uccEffectiveDate.TabIndex = 6
        Me.uccEffectiveDate.Tag = "EffectiveDate"
        Me.uccEffectiveDate.Value = resources.GetObject("uccEffectiveDate.Value")
        '
        'chkActive
        '
        Me.chkActive.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkActive.Location = New System.Drawing.Point(193, 172)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(132, 24)
        Me.chkActive.TabIndex = 4
        Me.chkActive.Tag = "ActiveItem"
        Me.chkActive.Text = "Item is Active"
        '
        'umeNumberInCase
        '
        Me.umeNumberInCase.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Int32
        Me.umeNumberInCase.InputMask = "999"
        Me.umeNumberInCase.Location = New System.Drawing.Point(193, 138)
        Me.umeNumberInCase.Name = "umeNumberInCase"
        Me.umeNumberInCase.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeNumberInCase.Size = New System.Drawing.Size(88, 20)
        Me.umeNumberInCase.TabIndex = 3
        Me.umeNumberInCase.Tag = "NumberInCase"
        '
        'lblNumberInCase
        '
        Me.lblNumberInCase.Location = New System.Drawing.Point(9, 138)
        Me.lblNumberInCase.Name = "lblNumberInCase"
        Me.lblNumberInCase.Size = New System.Drawing.Size(176, 23)
        Me.lblNumberInCase.TabIndex = 7
        Me.lblNumberInCase.Text = "Number of Items in Package/Case"
        Me.lblNumberInCase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkMultipleItems
        '
        Me.chkMultipleItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMultipleItems.Location = New System.Drawing.Point(193, 106)
        Me.chkMultipleItems.Name = "chkMultipleItems"
        Me.chkMultipleItems.Size = New System.Drawing.Size(160, 24)
        Me.chkMultipleItems.TabIndex = 2
        Me.chkMultipleItems.Tag = "MultipleItems"
        Me.chkMultipleItems.Text = "Multiple Items per Package"
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(17, 69)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(168, 23)
        Me.lblDescription.TabIndex = 4
        Me.lblDescription.Text = "Description of Food Prescription"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboBaseFoodCategory
        '
        Me.cboBaseFoodCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBaseFoodCategory.Location = New System.Drawing.Point(193, 37)
        Me.cboBaseFoodCategory.Name = "cboBaseFoodCategory"
        Me.cboBaseFoodCategory.Size = New System.Drawing.Size(416, 21)
        Me.cboBaseFoodCategory.TabIndex = 0
        Me.cboBaseFoodCategory.Tag = "BaseFoodCategory"
        '
        'lblBaseFoodCategory
        '
        Me.lblBaseFoodCategory.Location = New System.Drawing.Point(73, 36)
        Me.lblBaseFoodCategory.Name = "lblBaseFoodCategory"
        Me.lblBaseFoodCategory.Size = New System.Drawing.Size(112, 23)
        Me.lblBaseFoodCategory.TabIndex = 2
        Me.lblBaseFoodCategory.Text = "Base Food Category"
        Me.lblBaseFoodCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext.Location = New System.Drawing.Point(794, 519)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 18
        Me.btnNext.Text = "&Next >"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(892, 519)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 19
        Me.btnCancel.Text = "Cancel"
        '
        'btnPrevious
        '
        Me.btnPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrevious.Enabled = False
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrevious.Location = New System.Drawing.Point(713, 519)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(75, 23)
        Me.btnPrevious.TabIndex = 17
        Me.btnPrevious.Text = "< &Back"
        '
        'cboMilkSubstitution
        '
        Me.cboMilkSubstitution.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMilkSubstitution.Location = New System.Drawing.Point(193, 397)
        Me.cboMilkSubstitution.Name = "cboMilkSubstitution"
        Me.cboMilkSubstitution.Size = New System.Drawing.Size(416, 21)
        Me.cboMilkSubstitution.TabIndex = 12
        Me.cboMilkSubstitution.Tag = "MilkSubstitution"
        '
        'lblMilkSubstitution
        '
        Me.lblMilkSubstitution.Location = New System.Drawing.Point(65, 396)
        Me.lblMilkSubstitution.Name = "lblMilkSubstitution"
        Me.lblMilkSubstitution.Size = New System.Drawing.Size(120, 23)
        Me.lblMilkSubstitution.TabIndex = 30
        Me.lblMilkSubstitution.Text = "Milk Substitution Type"
        Me.lblMilkSubstitution.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUoMDesc
        '
        Me.lblUoMDesc.BackColor = System.Drawing.SystemColors.Control
        Me.lblUoMDesc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblUoMDesc.Location = New System.Drawing.Point(446, 440)
        Me.lblUoMDesc.Name = "lblUoMDesc"
        Me.lblUoMDesc.Size = New System.Drawing.Size(416, 20)
        Me.lblUoMDesc.TabIndex = 17
        Me.lblUoMDesc.Text = " fooditemunits is equal to x baseunits"
        Me.lblUoMDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUoMDesc.Visible = False
        '
        'nudQty
        '
        Me.nudQty.DecimalPlaces = 2
        Me.nudQty.Location = New System.Drawing.Point(367, 440)
        Me.nudQty.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudQty.Name = "nudQty"
        Me.nudQty.Size = New System.Drawing.Size(73, 20)
        Me.nudQty.TabIndex = 14
        Me.nudQty.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudQty.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboProrationRule)
        Me.GroupBox1.Controls.Add(Me.lblProrationRule)
        Me.GroupBox1.Controls.Add(Me.lblMinimumProrateQty)
        Me.GroupBox1.Controls.Add(Me.chkMinimumProration)
        Me.GroupBox1.Controls.Add(Me.umeMinimumProrateQty)
        Me.GroupBox1.Controls.Add(Me.chkProrate)
        Me.GroupBox1.Location = New System.Drawing.Point(635, 347)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(332, 145)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Proration for Partial Month Issuance"
        '
        'cboProrationRule
        '
        Me.cboProrationRule.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProrationRule.Location = New System.Drawing.Point(108, 116)
        Me.cboProrationRule.Name = "cboProrationRule"
        Me.cboProrationRule.Size = New System.Drawing.Size(218, 21)
        Me.cboProrationRule.TabIndex = 3
        Me.cboProrationRule.Tag = "ProrationRule"
        '
        'lblProrationRule
        '
        Me.lblProrationRule.Location = New System.Drawing.Point(58, 114)
        Me.lblProrationRule.Name = "lblProrationRule"
        Me.lblProrationRule.Size = New System.Drawing.Size(44, 23)
        Me.lblProrationRule.TabIndex = 33
        Me.lblProrationRule.Text = "Rule"
        Me.lblProrationRule.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMinimumProrateQty
        '
        Me.lblMinimumProrateQty.Location = New System.Drawing.Point(4, 81)
        Me.lblMinimumProrateQty.Name = "lblMinimumProrateQty"
        Me.lblMinimumProrateQty.Size = New System.Drawing.Size(98, 23)
        Me.lblMinimumProrateQty.TabIndex = 33
        Me.lblMinimumProrateQty.Text = "Minimum Quantity"
        Me.lblMinimumProrateQty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkMinimumProration
        '
        Me.chkMinimumProration.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMinimumProration.Location = New System.Drawing.Point(108, 48)
        Me.chkMinimumProration.Name = "chkMinimumProration"
        Me.chkMinimumProration.Size = New System.Drawing.Size(149, 24)
        Me.chkMinimumProration.TabIndex = 1
        Me.chkMinimumProration.Tag = "Prorate"
        Me.chkMinimumProration.Text = "Minimum Quantity Enabled"
        '
        'umeMinimumProrateQty
        '
        Me.umeMinimumProrateQty.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Double
        Me.umeMinimumProrateQty.InputMask = "nnnn.nn"
        Me.umeMinimumProrateQty.Location = New System.Drawing.Point(108, 81)
        Me.umeMinimumProrateQty.Name = "umeMinimumProrateQty"
        Me.umeMinimumProrateQty.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeMinimumProrateQty.Size = New System.Drawing.Size(53, 20)
        Me.umeMinimumProrateQty.TabIndex = 2
        Me.umeMinimumProrateQty.Tag = "MinimumProrateQuantity"
        '
        'frmFoodItemWizardStep1
        '
        Me.AcceptButton = Me.btnNext
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(984, 541)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.nudQty)
        Me.Controls.Add(Me.lblUoMDesc)
        Me.Controls.Add(Me.cboMilkSubstitution)
        Me.Controls.Add(Me.lblMilkSubstitution)
        Me.Controls.Add(Me.chkNeedsRx)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.umeFormulaYield)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.lblFormulaYield)
        Me.Controls.Add(Me.uneContainerFormulationUnits)
        Me.Controls.Add(Me.cboBaseFoodCategory)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblBaseFoodCategory)
        Me.Controls.Add(Me.cboRebateContract)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.chkHasRebateContract)
        Me.Controls.Add(Me.chkMultipleItems)
        Me.Controls.Add(Me.lblQuantityInContainer)
        Me.Controls.Add(Me.lblNumberInCase)
        Me.Controls.Add(Me.cboUOM)
        Me.Controls.Add(Me.umeNumberInCase)
        Me.Controls.Add(Me.lblUOM)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.cboFoodInstrumentNumber)
        Me.Controls.Add(Me.uccEffectiveDate)
        Me.Controls.Add(Me.lblFoodInstrumentNumber)
        Me.Controls.Add(Me.lblEffectiveDate)
        Me.Controls.Add(Me.cboDistributionRule)
        Me.Controls.Add(Me.uccExpirationDate)
        Me.Controls.Add(Me.lblDistributionRule)
        Me.Controls.Add(Me.lblExpirationDate)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFoodItemWizardStep1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Food Item Wizard (1 of 3)"
        CType(Me.uccExpirationDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudQty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnPrevious As MnemonicButton = New MnemonicButton
    Friend WithEvents cboMilkSubstitution As System.Windows.Forms.ComboBox
    Friend WithEvents lblMilkSubstitution As System.Windows.Forms.Label
    Friend WithEvents lblUoMDesc As System.Windows.Forms.Label
    Friend WithEvents nudQty As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboProrationRule As System.Windows.Forms.ComboBox
    Friend WithEvents lblProrationRule As System.Windows.Forms.Label
    Friend WithEvents lblMinimumProrateQty As System.Windows.Forms.Label
    Friend WithEvents chkMinimumProration As System.Windows.Forms.CheckBox
    Friend WithEvents umeMinimumProrateQty As WIC.Windows.Common.UltraMaskedEditControl

End Class
