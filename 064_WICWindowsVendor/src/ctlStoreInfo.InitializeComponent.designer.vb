Partial Public Class ctlStoreInfo
    Inherits AppWizUserControlBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance5 As Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlStoreInfo))
        Appearance5 = New Infragistics.Win.Appearance
        Appearance6 = New Infragistics.Win.Appearance
        Appearance7 = New Infragistics.Win.Appearance
        Me.txtHealthID = New System.Windows.Forms.TextBox
        Me.lblHealthID = New System.Windows.Forms.Label
        Me.lblFederalIDNumber = New System.Windows.Forms.Label
        Me.lblStateSalesTaxNumber = New System.Windows.Forms.Label
        Me.grpKosherFoods = New WIC.Windows.Common.GroupBox(Me.components)
        Me.radKosherNo = New System.Windows.Forms.RadioButton
        Me.radKosherYesPrimarily = New System.Windows.Forms.RadioButton
        Me.radKosherYesSome = New System.Windows.Forms.RadioButton
        Me.grpFoodStampAuthorization = New WIC.Windows.Common.GroupBox(Me.components)
        Me.uccAuthorizationDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblAuthorizationDate = New System.Windows.Forms.Label
        Me.txtFoodStampNumber = New System.Windows.Forms.TextBox
        Me.lblFoodStampNumber = New System.Windows.Forms.Label
        Me.chkPending = New System.Windows.Forms.CheckBox
        Me.grpBankInformation = New WIC.Windows.Common.GroupBox(Me.components)
        Me.txtBankEmailAddress = New WIC.Windows.Common.MaskableTextBox
        Me.lblBankEmailAddress = New System.Windows.Forms.Label
        Me.umeBankTelephoneNumber = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblBankTelephone = New System.Windows.Forms.Label
        Me.txtAccountNumber = New System.Windows.Forms.TextBox
        Me.txtBankTransitNumber = New System.Windows.Forms.TextBox
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.lblAccountNumber = New System.Windows.Forms.Label
        Me.lblBankTransitNumber = New System.Windows.Forms.Label
        Me.lblBankName = New System.Windows.Forms.Label
        Me.grpBusinessHours = New WIC.Windows.Common.GroupBox(Me.components)
        Me.chkOpen8H6DPerWeek = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.umeSatClosed = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeFriClosed = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeThursClosed = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeWedClosed = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeTuesClosed = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeMonClosed = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeSunClosed = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeSatOpen = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeFriOpen = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeThursOpen = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeWedOpen = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeTuesOpen = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeMonOpen = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeSunOpen = New WIC.Windows.Common.UltraMaskedEditControl
        Me.grpAnnualSales = New WIC.Windows.Common.GroupBox(Me.components)
        Me.umeTotalNonFood = New WIC.Windows.Common.UltraNumericEditorControl
        Me.lblTotalNonFood = New System.Windows.Forms.Label
        Me.umeTotalFood = New WIC.Windows.Common.UltraNumericEditorControl
        Me.lblTotalFood = New System.Windows.Forms.Label
        Me.lblAnnualNonWicPercent = New System.Windows.Forms.Label
        Me.lblAnnualSnapPercent = New System.Windows.Forms.Label
        Me.lblAnuualOtherNonPercent = New System.Windows.Forms.Label
        Me.umeOtherNon = New WIC.Windows.Common.UltraNumericEditorControl
        Me.lblOtherNon = New System.Windows.Forms.Label
        Me.lblAnuualAlcoholPercent = New System.Windows.Forms.Label
        Me.umeAlcohol = New WIC.Windows.Common.UltraNumericEditorControl
        Me.lblAlcohol = New System.Windows.Forms.Label
        Me.lblAnuualTobaccoPercent = New System.Windows.Forms.Label
        Me.umeTobacco = New WIC.Windows.Common.UltraNumericEditorControl
        Me.lblTobacco = New System.Windows.Forms.Label
        Me.umeSnapSalesNew = New WIC.Windows.Common.UltraNumericEditorControl
        Me.Label12 = New System.Windows.Forms.Label
        Me.umeAnnualSales = New WIC.Windows.Common.UltraNumericEditorControl
        Me.umeNonFood = New WIC.Windows.Common.UltraNumericEditorControl
        Me.umeFood = New WIC.Windows.Common.UltraNumericEditorControl
        Me.lblAnnualWICPercent = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblOtherFood = New System.Windows.Forms.Label
        Me.lblFood = New System.Windows.Forms.Label
        Me.grpMeasurements = New WIC.Windows.Common.GroupBox(Me.components)
        Me.umeSquare = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeCash = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeCashier = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblCashiers = New System.Windows.Forms.Label
        Me.lblCashRegisters = New System.Windows.Forms.Label
        Me.lblSquareFootage = New System.Windows.Forms.Label
        Me.chkScanForWICItems = New System.Windows.Forms.CheckBox
        Me.chkEBT = New System.Windows.Forms.CheckBox
        Me.chkScanners = New System.Windows.Forms.CheckBox
        Me.cboStoreType = New System.Windows.Forms.ComboBox
        Me.lblStoreType = New System.Windows.Forms.Label
        Me.txtStateSalesTaxNumber = New System.Windows.Forms.TextBox
        Me.txtFederalIDNumber = New WIC.Windows.Common.UltraMaskedEditControl
        Me.grpKosherFoods.SuspendLayout()
        Me.grpFoodStampAuthorization.SuspendLayout()
        CType(Me.uccAuthorizationDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBankInformation.SuspendLayout()
        Me.grpBusinessHours.SuspendLayout()
        Me.grpAnnualSales.SuspendLayout()
        CType(Me.umeTotalNonFood, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umeTotalFood, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umeOtherNon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umeAlcohol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umeTobacco, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umeSnapSalesNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umeAnnualSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umeNonFood, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umeFood, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMeasurements.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtHealthID
        '
        Me.txtHealthID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHealthID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHealthID.Location = New System.Drawing.Point(208, 314)
        Me.txtHealthID.MaxLength = 8
        Me.txtHealthID.Name = "txtHealthID"
        Me.txtHealthID.Size = New System.Drawing.Size(80, 20)
        Me.txtHealthID.TabIndex = 13
        Me.txtHealthID.Tag = "HealthId"
        '
        'lblHealthID
        '
        Me.lblHealthID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHealthID.Location = New System.Drawing.Point(76, 314)
        Me.lblHealthID.Name = "lblHealthID"
        Me.lblHealthID.Size = New System.Drawing.Size(128, 23)
        Me.lblHealthID.TabIndex = 12
        Me.lblHealthID.Text = "Health ID"
        Me.lblHealthID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFederalIDNumber
        '
        Me.lblFederalIDNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFederalIDNumber.Location = New System.Drawing.Point(76, 290)
        Me.lblFederalIDNumber.Name = "lblFederalIDNumber"
        Me.lblFederalIDNumber.Size = New System.Drawing.Size(128, 23)
        Me.lblFederalIDNumber.TabIndex = 10
        Me.lblFederalIDNumber.Text = "Federal ID Number"
        Me.lblFederalIDNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStateSalesTaxNumber
        '
        Me.lblStateSalesTaxNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStateSalesTaxNumber.Location = New System.Drawing.Point(76, 266)
        Me.lblStateSalesTaxNumber.Name = "lblStateSalesTaxNumber"
        Me.lblStateSalesTaxNumber.Size = New System.Drawing.Size(128, 23)
        Me.lblStateSalesTaxNumber.TabIndex = 8
        Me.lblStateSalesTaxNumber.Text = "State Sales Tax Number"
        Me.lblStateSalesTaxNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpKosherFoods
        '
        Me.grpKosherFoods.Controls.Add(Me.radKosherNo)
        Me.grpKosherFoods.Controls.Add(Me.radKosherYesPrimarily)
        Me.grpKosherFoods.Controls.Add(Me.radKosherYesSome)
        Me.grpKosherFoods.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpKosherFoods.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpKosherFoods.Location = New System.Drawing.Point(555, 340)
        Me.grpKosherFoods.Name = "grpKosherFoods"
        Me.grpKosherFoods.Size = New System.Drawing.Size(160, 100)
        Me.grpKosherFoods.TabIndex = 16
        Me.grpKosherFoods.TabStop = False
        Me.grpKosherFoods.Text = "Kosher Foods"
        '
        'radKosherNo
        '
        Me.radKosherNo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radKosherNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radKosherNo.Location = New System.Drawing.Point(12, 68)
        Me.radKosherNo.Name = "radKosherNo"
        Me.radKosherNo.Size = New System.Drawing.Size(136, 24)
        Me.radKosherNo.TabIndex = 2
        Me.radKosherNo.Text = "No"
        Me.radKosherNo.UseVisualStyleBackColor = False
        '
        'radKosherYesPrimarily
        '
        Me.radKosherYesPrimarily.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radKosherYesPrimarily.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radKosherYesPrimarily.Location = New System.Drawing.Point(12, 44)
        Me.radKosherYesPrimarily.Name = "radKosherYesPrimarily"
        Me.radKosherYesPrimarily.Size = New System.Drawing.Size(136, 24)
        Me.radKosherYesPrimarily.TabIndex = 1
        Me.radKosherYesPrimarily.Text = "Yes - Primarily Kosher"
        Me.radKosherYesPrimarily.UseVisualStyleBackColor = False
        '
        'radKosherYesSome
        '
        Me.radKosherYesSome.Checked = True
        Me.radKosherYesSome.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radKosherYesSome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radKosherYesSome.Location = New System.Drawing.Point(12, 20)
        Me.radKosherYesSome.Name = "radKosherYesSome"
        Me.radKosherYesSome.Size = New System.Drawing.Size(136, 24)
        Me.radKosherYesSome.TabIndex = 0
        Me.radKosherYesSome.TabStop = True
        Me.radKosherYesSome.Text = "Yes - Some Kosher"
        Me.radKosherYesSome.UseVisualStyleBackColor = False
        '
        'grpFoodStampAuthorization
        '
        Me.grpFoodStampAuthorization.Controls.Add(Me.uccAuthorizationDate)
        Me.grpFoodStampAuthorization.Controls.Add(Me.lblAuthorizationDate)
        Me.grpFoodStampAuthorization.Controls.Add(Me.txtFoodStampNumber)
        Me.grpFoodStampAuthorization.Controls.Add(Me.lblFoodStampNumber)
        Me.grpFoodStampAuthorization.Controls.Add(Me.chkPending)
        Me.grpFoodStampAuthorization.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFoodStampAuthorization.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFoodStampAuthorization.Location = New System.Drawing.Point(396, 262)
        Me.grpFoodStampAuthorization.Name = "grpFoodStampAuthorization"
        Me.grpFoodStampAuthorization.Size = New System.Drawing.Size(319, 76)
        Me.grpFoodStampAuthorization.TabIndex = 14
        Me.grpFoodStampAuthorization.TabStop = False
        Me.grpFoodStampAuthorization.Text = "SNAP Authorization"
        '
        'uccAuthorizationDate
        '
        Me.uccAuthorizationDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccAuthorizationDate.DateButtons.Add(DateButton1)
        Me.uccAuthorizationDate.Location = New System.Drawing.Point(202, 16)
        Me.uccAuthorizationDate.Name = "uccAuthorizationDate"
        Me.uccAuthorizationDate.NonAutoSizeHeight = 23
        Me.uccAuthorizationDate.NullDateLabel = ""
        Me.uccAuthorizationDate.Size = New System.Drawing.Size(94, 21)
        Me.uccAuthorizationDate.TabIndex = 2
        Me.uccAuthorizationDate.Tag = "SNAPAuthorization"
        Me.uccAuthorizationDate.Value = resources.GetObject("uccAuthorizationDate.Value")
        '
        'lblAuthorizationDate
        '
        Me.lblAuthorizationDate.BackColor = System.Drawing.Color.Transparent
        Me.lblAuthorizationDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuthorizationDate.Location = New System.Drawing.Point(84, 20)
        Me.lblAuthorizationDate.Name = "lblAuthorizationDate"
        Me.lblAuthorizationDate.Size = New System.Drawing.Size(112, 23)
        Me.lblAuthorizationDate.TabIndex = 1
        Me.lblAuthorizationDate.Text = "SNAP Authorization"
        Me.lblAuthorizationDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFoodStampNumber
        '
        Me.txtFoodStampNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFoodStampNumber.Location = New System.Drawing.Point(202, 44)
        Me.txtFoodStampNumber.MaxLength = PadLength
        Me.txtFoodStampNumber.Name = "txtFoodStampNumber"
        Me.txtFoodStampNumber.Size = New System.Drawing.Size(104, 20)
        Me.txtFoodStampNumber.TabIndex = 4
        Me.txtFoodStampNumber.Tag = "FoodStamp"
        '
        'lblFoodStampNumber
        '
        Me.lblFoodStampNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblFoodStampNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFoodStampNumber.Location = New System.Drawing.Point(84, 44)
        Me.lblFoodStampNumber.Name = "lblFoodStampNumber"
        Me.lblFoodStampNumber.Size = New System.Drawing.Size(112, 23)
        Me.lblFoodStampNumber.TabIndex = 3
        Me.lblFoodStampNumber.Text = "SNAP Number"
        Me.lblFoodStampNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkPending
        '
        Me.chkPending.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPending.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPending.Location = New System.Drawing.Point(8, 20)
        Me.chkPending.Name = "chkPending"
        Me.chkPending.Size = New System.Drawing.Size(72, 24)
        Me.chkPending.TabIndex = 0
        Me.chkPending.Text = "Pending"
        Me.chkPending.UseVisualStyleBackColor = False
        '
        'grpBankInformation
        '
        Me.grpBankInformation.Controls.Add(Me.txtBankEmailAddress)
        Me.grpBankInformation.Controls.Add(Me.lblBankEmailAddress)
        Me.grpBankInformation.Controls.Add(Me.umeBankTelephoneNumber)
        Me.grpBankInformation.Controls.Add(Me.lblBankTelephone)
        Me.grpBankInformation.Controls.Add(Me.txtAccountNumber)
        Me.grpBankInformation.Controls.Add(Me.txtBankTransitNumber)
        Me.grpBankInformation.Controls.Add(Me.txtBankName)
        Me.grpBankInformation.Controls.Add(Me.lblAccountNumber)
        Me.grpBankInformation.Controls.Add(Me.lblBankTransitNumber)
        Me.grpBankInformation.Controls.Add(Me.lblBankName)
        Me.grpBankInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpBankInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBankInformation.Location = New System.Drawing.Point(7, 340)
        Me.grpBankInformation.Name = "grpBankInformation"
        Me.grpBankInformation.Size = New System.Drawing.Size(516, 100)
        Me.grpBankInformation.TabIndex = PadLength
        Me.grpBankInformation.TabStop = False
        Me.grpBankInformation.Text = "Bank Information"
        '
        'txtBankEmailAddress
        '
        Me.txtBankEmailAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtBankEmailAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBankEmailAddress.Location = New System.Drawing.Point(271, 73)
        Me.txtBankEmailAddress.MaxLength = 100
        Me.txtBankEmailAddress.Name = "txtBankEmailAddress"
        Me.txtBankEmailAddress.Pattern = Nothing
        Me.txtBankEmailAddress.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtBankEmailAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBankEmailAddress.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtBankEmailAddress.Size = New System.Drawing.Size(233, 20)
        Me.txtBankEmailAddress.TabIndex = 9
        Me.txtBankEmailAddress.Tag = "EmailAddress"
        Me.txtBankEmailAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblBankEmailAddress
        '
        Me.lblBankEmailAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblBankEmailAddress.Location = New System.Drawing.Point(225, 77)
        Me.lblBankEmailAddress.Name = "lblBankEmailAddress"
        Me.lblBankEmailAddress.Size = New System.Drawing.Size(37, 16)
        Me.lblBankEmailAddress.TabIndex = 8
        Me.lblBankEmailAddress.Text = "E-mail"
        Me.lblBankEmailAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeBankTelephoneNumber
        '
        Me.umeBankTelephoneNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.umeBankTelephoneNumber.InputMask = "999-999-9999"
        Me.umeBankTelephoneNumber.Location = New System.Drawing.Point(128, 74)
        Me.umeBankTelephoneNumber.Name = "umeBankTelephoneNumber"
        Me.umeBankTelephoneNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeBankTelephoneNumber.Size = New System.Drawing.Size(89, 20)
        Me.umeBankTelephoneNumber.TabIndex = 7
        Me.umeBankTelephoneNumber.Tag = "Bank Telephone"
        Me.umeBankTelephoneNumber.Text = "--"
        '
        'lblBankTelephone
        '
        Me.lblBankTelephone.BackColor = System.Drawing.Color.Transparent
        Me.lblBankTelephone.Location = New System.Drawing.Point(20, 71)
        Me.lblBankTelephone.Name = "lblBankTelephone"
        Me.lblBankTelephone.Size = New System.Drawing.Size(104, 23)
        Me.lblBankTelephone.TabIndex = 6
        Me.lblBankTelephone.Text = "Telephone"
        Me.lblBankTelephone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAccountNumber
        '
        Me.txtAccountNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountNumber.Location = New System.Drawing.Point(384, 45)
        Me.txtAccountNumber.MaxLength = 25
        Me.txtAccountNumber.Name = "txtAccountNumber"
        Me.txtAccountNumber.Size = New System.Drawing.Size(120, 20)
        Me.txtAccountNumber.TabIndex = 5
        Me.txtAccountNumber.Tag = "Account"
        '
        'txtBankTransitNumber
        '
        Me.txtBankTransitNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBankTransitNumber.Location = New System.Drawing.Point(128, 47)
        Me.txtBankTransitNumber.MaxLength = 10
        Me.txtBankTransitNumber.Name = "txtBankTransitNumber"
        Me.txtBankTransitNumber.Size = New System.Drawing.Size(76, 20)
        Me.txtBankTransitNumber.TabIndex = 3
        Me.txtBankTransitNumber.Tag = "Transit"
        '
        'txtBankName
        '
        Me.txtBankName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBankName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBankName.Location = New System.Drawing.Point(128, 20)
        Me.txtBankName.MaxLength = 50
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Size = New System.Drawing.Size(376, 20)
        Me.txtBankName.TabIndex = 1
        Me.txtBankName.Tag = "Bank"
        '
        'lblAccountNumber
        '
        Me.lblAccountNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblAccountNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccountNumber.Location = New System.Drawing.Point(264, 45)
        Me.lblAccountNumber.Name = "lblAccountNumber"
        Me.lblAccountNumber.Size = New System.Drawing.Size(112, 23)
        Me.lblAccountNumber.TabIndex = 4
        Me.lblAccountNumber.Text = "Account Number"
        Me.lblAccountNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBankTransitNumber
        '
        Me.lblBankTransitNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblBankTransitNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankTransitNumber.Location = New System.Drawing.Point(12, 44)
        Me.lblBankTransitNumber.Name = "lblBankTransitNumber"
        Me.lblBankTransitNumber.Size = New System.Drawing.Size(112, 23)
        Me.lblBankTransitNumber.TabIndex = 2
        Me.lblBankTransitNumber.Text = "Bank Transit Number"
        Me.lblBankTransitNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBankName
        '
        Me.lblBankName.BackColor = System.Drawing.Color.Transparent
        Me.lblBankName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankName.Location = New System.Drawing.Point(12, 20)
        Me.lblBankName.Name = "lblBankName"
        Me.lblBankName.Size = New System.Drawing.Size(112, 23)
        Me.lblBankName.TabIndex = 0
        Me.lblBankName.Text = "Bank Name"
        Me.lblBankName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpBusinessHours
        '
        Me.grpBusinessHours.Controls.Add(Me.chkOpen8H6DPerWeek)
        Me.grpBusinessHours.Controls.Add(Me.Label7)
        Me.grpBusinessHours.Controls.Add(Me.Label8)
        Me.grpBusinessHours.Controls.Add(Me.Label9)
        Me.grpBusinessHours.Controls.Add(Me.Label5)
        Me.grpBusinessHours.Controls.Add(Me.Label6)
        Me.grpBusinessHours.Controls.Add(Me.Label4)
        Me.grpBusinessHours.Controls.Add(Me.Label3)
        Me.grpBusinessHours.Controls.Add(Me.Label2)
        Me.grpBusinessHours.Controls.Add(Me.Label1)
        Me.grpBusinessHours.Controls.Add(Me.umeSatClosed)
        Me.grpBusinessHours.Controls.Add(Me.umeFriClosed)
        Me.grpBusinessHours.Controls.Add(Me.umeThursClosed)
        Me.grpBusinessHours.Controls.Add(Me.umeWedClosed)
        Me.grpBusinessHours.Controls.Add(Me.umeTuesClosed)
        Me.grpBusinessHours.Controls.Add(Me.umeMonClosed)
        Me.grpBusinessHours.Controls.Add(Me.umeSunClosed)
        Me.grpBusinessHours.Controls.Add(Me.umeSatOpen)
        Me.grpBusinessHours.Controls.Add(Me.umeFriOpen)
        Me.grpBusinessHours.Controls.Add(Me.umeThursOpen)
        Me.grpBusinessHours.Controls.Add(Me.umeWedOpen)
        Me.grpBusinessHours.Controls.Add(Me.umeTuesOpen)
        Me.grpBusinessHours.Controls.Add(Me.umeMonOpen)
        Me.grpBusinessHours.Controls.Add(Me.umeSunOpen)
        Me.grpBusinessHours.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpBusinessHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBusinessHours.Location = New System.Drawing.Point(8, 146)
        Me.grpBusinessHours.Name = "grpBusinessHours"
        Me.grpBusinessHours.Size = New System.Drawing.Size(707, 113)
        Me.grpBusinessHours.TabIndex = 7
        Me.grpBusinessHours.TabStop = False
        Me.grpBusinessHours.Text = "Business Hours"
        '
        'chkOpen8H6DPerWeek
        '
        Me.chkOpen8H6DPerWeek.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkOpen8H6DPerWeek.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpen8H6DPerWeek.Location = New System.Drawing.Point(8, 16)
        Me.chkOpen8H6DPerWeek.Name = "chkOpen8H6DPerWeek"
        Me.chkOpen8H6DPerWeek.Size = New System.Drawing.Size(248, 24)
        Me.chkOpen8H6DPerWeek.TabIndex = 0
        Me.chkOpen8H6DPerWeek.Text = "Open at least 8 Hours a Day 6 Days a Week"
        Me.chkOpen8H6DPerWeek.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(550, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 20)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "Saturday"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(478, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 20)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "Friday"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(406, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 20)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "Thursday"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(334, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 20)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Wednesday"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(262, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 20)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Tuesday"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(190, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 20)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Monday"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(118, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 20)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Sunday"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(62, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 20)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "CLOSE"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(62, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 20)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "OPEN"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'umeSatClosed
        '
        Me.umeSatClosed.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeSatClosed.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeSatClosed.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeSatClosed.Location = New System.Drawing.Point(550, 88)
        Me.umeSatClosed.Name = "umeSatClosed"
        Me.umeSatClosed.Size = New System.Drawing.Size(72, 20)
        Me.umeSatClosed.TabIndex = 14
        Me.umeSatClosed.Text = "  :     "
        '
        'umeFriClosed
        '
        Me.umeFriClosed.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeFriClosed.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeFriClosed.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeFriClosed.Location = New System.Drawing.Point(478, 88)
        Me.umeFriClosed.Name = "umeFriClosed"
        Me.umeFriClosed.Size = New System.Drawing.Size(72, 20)
        Me.umeFriClosed.TabIndex = 12
        Me.umeFriClosed.Text = "  :     "
        '
        'umeThursClosed
        '
        Me.umeThursClosed.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeThursClosed.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeThursClosed.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeThursClosed.Location = New System.Drawing.Point(406, 88)
        Me.umeThursClosed.Name = "umeThursClosed"
        Me.umeThursClosed.Size = New System.Drawing.Size(72, 20)
        Me.umeThursClosed.TabIndex = 10
        Me.umeThursClosed.Text = "  :     "
        '
        'umeWedClosed
        '
        Me.umeWedClosed.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeWedClosed.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeWedClosed.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeWedClosed.Location = New System.Drawing.Point(334, 88)
        Me.umeWedClosed.Name = "umeWedClosed"
        Me.umeWedClosed.Size = New System.Drawing.Size(72, 20)
        Me.umeWedClosed.TabIndex = 8
        Me.umeWedClosed.Text = "  :     "
        '
        'umeTuesClosed
        '
        Me.umeTuesClosed.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeTuesClosed.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeTuesClosed.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeTuesClosed.Location = New System.Drawing.Point(262, 88)
        Me.umeTuesClosed.Name = "umeTuesClosed"
        Me.umeTuesClosed.Size = New System.Drawing.Size(72, 20)
        Me.umeTuesClosed.TabIndex = 6
        Me.umeTuesClosed.Text = "  :     "
        '
        'umeMonClosed
        '
        Me.umeMonClosed.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeMonClosed.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeMonClosed.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeMonClosed.Location = New System.Drawing.Point(190, 88)
        Me.umeMonClosed.Name = "umeMonClosed"
        Me.umeMonClosed.Size = New System.Drawing.Size(72, 20)
        Me.umeMonClosed.TabIndex = 4
        Me.umeMonClosed.Text = "  :     "
        '
        'umeSunClosed
        '
        Me.umeSunClosed.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeSunClosed.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeSunClosed.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeSunClosed.Location = New System.Drawing.Point(118, 88)
        Me.umeSunClosed.Name = "umeSunClosed"
        Me.umeSunClosed.Size = New System.Drawing.Size(72, 20)
        Me.umeSunClosed.TabIndex = 2
        Me.umeSunClosed.Text = "  :     "
        '
        'umeSatOpen
        '
        Me.umeSatOpen.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeSatOpen.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeSatOpen.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeSatOpen.Location = New System.Drawing.Point(550, 64)
        Me.umeSatOpen.Name = "umeSatOpen"
        Me.umeSatOpen.Size = New System.Drawing.Size(72, 20)
        Me.umeSatOpen.TabIndex = 13
        Me.umeSatOpen.Text = "  :     "
        '
        'umeFriOpen
        '
        Me.umeFriOpen.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeFriOpen.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeFriOpen.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeFriOpen.Location = New System.Drawing.Point(478, 64)
        Me.umeFriOpen.Name = "umeFriOpen"
        Me.umeFriOpen.Size = New System.Drawing.Size(72, 20)
        Me.umeFriOpen.TabIndex = 11
        Me.umeFriOpen.Text = "  :     "
        '
        'umeThursOpen
        '
        Me.umeThursOpen.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeThursOpen.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeThursOpen.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeThursOpen.Location = New System.Drawing.Point(406, 64)
        Me.umeThursOpen.Name = "umeThursOpen"
        Me.umeThursOpen.Size = New System.Drawing.Size(72, 20)
        Me.umeThursOpen.TabIndex = 9
        Me.umeThursOpen.Text = "  :     "
        '
        'umeWedOpen
        '
        Me.umeWedOpen.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeWedOpen.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeWedOpen.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeWedOpen.Location = New System.Drawing.Point(334, 64)
        Me.umeWedOpen.Name = "umeWedOpen"
        Me.umeWedOpen.Size = New System.Drawing.Size(72, 20)
        Me.umeWedOpen.TabIndex = 7
        Me.umeWedOpen.Text = "  :     "
        '
        'umeTuesOpen
        '
        Me.umeTuesOpen.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeTuesOpen.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeTuesOpen.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeTuesOpen.Location = New System.Drawing.Point(262, 64)
        Me.umeTuesOpen.Name = "umeTuesOpen"
        Me.umeTuesOpen.Size = New System.Drawing.Size(72, 20)
        Me.umeTuesOpen.TabIndex = 5
        Me.umeTuesOpen.Text = "  :     "
        '
        'umeMonOpen
        '
        Me.umeMonOpen.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeMonOpen.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeMonOpen.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeMonOpen.Location = New System.Drawing.Point(190, 64)
        Me.umeMonOpen.Name = "umeMonOpen"
        Me.umeMonOpen.Size = New System.Drawing.Size(72, 20)
        Me.umeMonOpen.TabIndex = 3
        Me.umeMonOpen.Text = "  :     "
        '
        'umeSunOpen
        '
        Me.umeSunOpen.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeSunOpen.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.umeSunOpen.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeSunOpen.Location = New System.Drawing.Point(118, 64)
        Me.umeSunOpen.Name = "umeSunOpen"
        Me.umeSunOpen.Size = New System.Drawing.Size(72, 20)
        Me.umeSunOpen.TabIndex = 1
        Me.umeSunOpen.Text = "  :     "
        '
        'grpAnnualSales
        '
        Me.grpAnnualSales.Controls.Add(Me.umeTotalNonFood)
        Me.grpAnnualSales.Controls.Add(Me.lblTotalNonFood)
        Me.grpAnnualSales.Controls.Add(Me.umeTotalFood)
        Me.grpAnnualSales.Controls.Add(Me.lblTotalFood)
        Me.grpAnnualSales.Controls.Add(Me.lblAnnualNonWicPercent)
        Me.grpAnnualSales.Controls.Add(Me.lblAnnualSnapPercent)
        Me.grpAnnualSales.Controls.Add(Me.lblAnuualOtherNonPercent)
        Me.grpAnnualSales.Controls.Add(Me.umeOtherNon)
        Me.grpAnnualSales.Controls.Add(Me.lblOtherNon)
        Me.grpAnnualSales.Controls.Add(Me.lblAnuualAlcoholPercent)
        Me.grpAnnualSales.Controls.Add(Me.umeAlcohol)
        Me.grpAnnualSales.Controls.Add(Me.lblAlcohol)
        Me.grpAnnualSales.Controls.Add(Me.lblAnuualTobaccoPercent)
        Me.grpAnnualSales.Controls.Add(Me.umeTobacco)
        Me.grpAnnualSales.Controls.Add(Me.lblTobacco)
        Me.grpAnnualSales.Controls.Add(Me.umeSnapSalesNew)
        Me.grpAnnualSales.Controls.Add(Me.Label12)
        Me.grpAnnualSales.Controls.Add(Me.umeAnnualSales)
        Me.grpAnnualSales.Controls.Add(Me.umeNonFood)
        Me.grpAnnualSales.Controls.Add(Me.umeFood)
        Me.grpAnnualSales.Controls.Add(Me.lblAnnualWICPercent)
        Me.grpAnnualSales.Controls.Add(Me.lblTotal)
        Me.grpAnnualSales.Controls.Add(Me.lblOtherFood)
        Me.grpAnnualSales.Controls.Add(Me.lblFood)
        Me.grpAnnualSales.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAnnualSales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAnnualSales.Location = New System.Drawing.Point(257, 4)
        Me.grpAnnualSales.Name = "grpAnnualSales"
        Me.grpAnnualSales.Size = New System.Drawing.Size(458, 142)
        Me.grpAnnualSales.TabIndex = 6
        Me.grpAnnualSales.TabStop = False
        Me.grpAnnualSales.Text = "Annual Sales"
        '
        'umeTotalNonFood
        '
        Me.umeTotalNonFood.Enabled = False
        Me.umeTotalNonFood.Location = New System.Drawing.Point(303, 115)
        Me.umeTotalNonFood.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.umeTotalNonFood.MaskInput = "$nn,nnn,nnn,nnn.nn"
        Me.umeTotalNonFood.MaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 131072})
        Me.umeTotalNonFood.MinValue = 0
        Me.umeTotalNonFood.Name = "umeTotalNonFood"
        Me.umeTotalNonFood.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Currency
        Me.umeTotalNonFood.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTotalNonFood.ReadOnly = True
        Me.umeTotalNonFood.Size = New System.Drawing.Size(112, 21)
        Me.umeTotalNonFood.TabIndex = 17
        '
        'lblTotalNonFood
        '
        Me.lblTotalNonFood.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalNonFood.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalNonFood.Location = New System.Drawing.Point(217, 116)
        Me.lblTotalNonFood.Name = "lblTotalNonFood"
        Me.lblTotalNonFood.Size = New System.Drawing.Size(84, 23)
        Me.lblTotalNonFood.TabIndex = 16
        Me.lblTotalNonFood.Text = "Total Non-food"
        Me.lblTotalNonFood.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeTotalFood
        '
        Me.umeTotalFood.Enabled = False
        Me.umeTotalFood.Location = New System.Drawing.Point(67, 115)
        Me.umeTotalFood.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.umeTotalFood.MaskInput = "$nn,nnn,nnn,nnn.nn"
        Me.umeTotalFood.MaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 131072})
        Me.umeTotalFood.MinValue = 0
        Me.umeTotalFood.Name = "umeTotalFood"
        Me.umeTotalFood.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Currency
        Me.umeTotalFood.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTotalFood.ReadOnly = True
        Me.umeTotalFood.Size = New System.Drawing.Size(112, 21)
        Me.umeTotalFood.TabIndex = PadLength
        '
        'lblTotalFood
        '
        Me.lblTotalFood.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalFood.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalFood.Location = New System.Drawing.Point(4, 116)
        Me.lblTotalFood.Name = "lblTotalFood"
        Me.lblTotalFood.Size = New System.Drawing.Size(61, 23)
        Me.lblTotalFood.TabIndex = 14
        Me.lblTotalFood.Text = "Total Food"
        Me.lblTotalFood.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAnnualNonWicPercent
        '
        Me.lblAnnualNonWicPercent.BackColor = System.Drawing.Color.Transparent
        Me.lblAnnualNonWicPercent.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAnnualNonWicPercent.Location = New System.Drawing.Point(182, 90)
        Me.lblAnnualNonWicPercent.Name = "lblAnnualNonWicPercent"
        Me.lblAnnualNonWicPercent.Size = New System.Drawing.Size(40, 20)
        Me.lblAnnualNonWicPercent.TabIndex = 31
        Me.lblAnnualNonWicPercent.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblAnnualSnapPercent
        '
        Me.lblAnnualSnapPercent.BackColor = System.Drawing.Color.Transparent
        Me.lblAnnualSnapPercent.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAnnualSnapPercent.Location = New System.Drawing.Point(182, 35)
        Me.lblAnnualSnapPercent.Name = "lblAnnualSnapPercent"
        Me.lblAnnualSnapPercent.Size = New System.Drawing.Size(40, 20)
        Me.lblAnnualSnapPercent.TabIndex = 30
        Me.lblAnnualSnapPercent.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblAnuualOtherNonPercent
        '
        Me.lblAnuualOtherNonPercent.BackColor = System.Drawing.Color.Transparent
        Me.lblAnuualOtherNonPercent.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAnuualOtherNonPercent.Location = New System.Drawing.Point(416, 88)
        Me.lblAnuualOtherNonPercent.Name = "lblAnuualOtherNonPercent"
        Me.lblAnuualOtherNonPercent.Size = New System.Drawing.Size(40, 20)
        Me.lblAnuualOtherNonPercent.TabIndex = 29
        Me.lblAnuualOtherNonPercent.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'umeOtherNon
        '
        Me.umeOtherNon.Location = New System.Drawing.Point(309, 89)
        Me.umeOtherNon.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.umeOtherNon.MaskInput = "$n,nnn,nnn,nnn.nn"
        Me.umeOtherNon.MaxValue = 9999999999.99R
        Me.umeOtherNon.MinValue = 0
        Me.umeOtherNon.Name = "umeOtherNon"
        Me.umeOtherNon.Nullable = True
        Me.umeOtherNon.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Currency
        Me.umeOtherNon.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeOtherNon.Size = New System.Drawing.Size(106, 21)
        Me.umeOtherNon.TabIndex = 13
        Me.umeOtherNon.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeOtherNon.Value = Nothing
        '
        'lblOtherNon
        '
        Me.lblOtherNon.BackColor = System.Drawing.Color.Transparent
        Me.lblOtherNon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherNon.Location = New System.Drawing.Point(219, 91)
        Me.lblOtherNon.Name = "lblOtherNon"
        Me.lblOtherNon.Size = New System.Drawing.Size(82, 23)
        Me.lblOtherNon.TabIndex = 12
        Me.lblOtherNon.Text = "Other Non-food"
        Me.lblOtherNon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAnuualAlcoholPercent
        '
        Me.lblAnuualAlcoholPercent.BackColor = System.Drawing.Color.Transparent
        Me.lblAnuualAlcoholPercent.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAnuualAlcoholPercent.Location = New System.Drawing.Point(416, 36)
        Me.lblAnuualAlcoholPercent.Name = "lblAnuualAlcoholPercent"
        Me.lblAnuualAlcoholPercent.Size = New System.Drawing.Size(40, 20)
        Me.lblAnuualAlcoholPercent.TabIndex = 26
        Me.lblAnuualAlcoholPercent.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'umeAlcohol
        '
        Me.umeAlcohol.Location = New System.Drawing.Point(309, 36)
        Me.umeAlcohol.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.umeAlcohol.MaskInput = "$n,nnn,nnn,nnn.nn"
        Me.umeAlcohol.MaxValue = 9999999999.99R
        Me.umeAlcohol.MinValue = 0
        Me.umeAlcohol.Name = "umeAlcohol"
        Me.umeAlcohol.Nullable = True
        Me.umeAlcohol.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Currency
        Me.umeAlcohol.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeAlcohol.Size = New System.Drawing.Size(106, 21)
        Me.umeAlcohol.TabIndex = 9
        Me.umeAlcohol.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeAlcohol.Value = Nothing
        '
        'lblAlcohol
        '
        Me.lblAlcohol.BackColor = System.Drawing.Color.Transparent
        Me.lblAlcohol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlcohol.Location = New System.Drawing.Point(251, 35)
        Me.lblAlcohol.Name = "lblAlcohol"
        Me.lblAlcohol.Size = New System.Drawing.Size(50, 23)
        Me.lblAlcohol.TabIndex = 8
        Me.lblAlcohol.Text = "Alcohol"
        Me.lblAlcohol.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAnuualTobaccoPercent
        '
        Me.lblAnuualTobaccoPercent.BackColor = System.Drawing.Color.Transparent
        Me.lblAnuualTobaccoPercent.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAnuualTobaccoPercent.Location = New System.Drawing.Point(416, 63)
        Me.lblAnuualTobaccoPercent.Name = "lblAnuualTobaccoPercent"
        Me.lblAnuualTobaccoPercent.Size = New System.Drawing.Size(40, 20)
        Me.lblAnuualTobaccoPercent.TabIndex = 23
        Me.lblAnuualTobaccoPercent.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'umeTobacco
        '
        Me.umeTobacco.Location = New System.Drawing.Point(309, 63)
        Me.umeTobacco.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.umeTobacco.MaskInput = "$n,nnn,nnn,nnn.nn"
        Me.umeTobacco.MaxValue = 9999999999.99R
        Me.umeTobacco.MinValue = 0
        Me.umeTobacco.Name = "umeTobacco"
        Me.umeTobacco.Nullable = True
        Me.umeTobacco.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Currency
        Me.umeTobacco.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTobacco.Size = New System.Drawing.Size(106, 21)
        Me.umeTobacco.TabIndex = 11
        Me.umeTobacco.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeTobacco.Value = Nothing
        '
        'lblTobacco
        '
        Me.lblTobacco.BackColor = System.Drawing.Color.Transparent
        Me.lblTobacco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTobacco.Location = New System.Drawing.Point(251, 62)
        Me.lblTobacco.Name = "lblTobacco"
        Me.lblTobacco.Size = New System.Drawing.Size(50, 23)
        Me.lblTobacco.TabIndex = 10
        Me.lblTobacco.Text = "Tobacco"
        Me.lblTobacco.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeSnapSalesNew
        '
        Me.umeSnapSalesNew.Location = New System.Drawing.Point(71, 36)
        Me.umeSnapSalesNew.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.umeSnapSalesNew.MaskInput = "$n,nnn,nnn,nnn.nn"
        Me.umeSnapSalesNew.MaxValue = 9999999999.99R
        Me.umeSnapSalesNew.MinValue = 0
        Me.umeSnapSalesNew.Name = "umeSnapSalesNew"
        Me.umeSnapSalesNew.Nullable = True
        Me.umeSnapSalesNew.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Currency
        Me.umeSnapSalesNew.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeSnapSalesNew.Size = New System.Drawing.Size(108, 21)
        Me.umeSnapSalesNew.TabIndex = 3
        Me.umeSnapSalesNew.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeSnapSalesNew.Value = Nothing
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(29, 35)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(36, 23)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "SNAP"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeAnnualSales
        '
        Me.umeAnnualSales.Location = New System.Drawing.Point(196, 11)
        Me.umeAnnualSales.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.umeAnnualSales.MaskInput = "$nn,nnn,nnn,nnn.nn"
        Me.umeAnnualSales.MaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 131072})
        Me.umeAnnualSales.MinValue = 0
        Me.umeAnnualSales.Name = "umeAnnualSales"
        Me.umeAnnualSales.Nullable = True
        Me.umeAnnualSales.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Currency
        Me.umeAnnualSales.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeAnnualSales.Size = New System.Drawing.Size(112, 21)
        Me.umeAnnualSales.TabIndex = 1
        Me.umeAnnualSales.Tag = "Annual Sales"
        '
        'umeNonFood
        '
        Me.umeNonFood.Location = New System.Drawing.Point(71, 89)
        Me.umeNonFood.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.umeNonFood.MaskInput = "$n,nnn,nnn,nnn.nn"
        Me.umeNonFood.MaxValue = 9999999999.99R
        Me.umeNonFood.MinValue = 0
        Me.umeNonFood.Name = "umeNonFood"
        Me.umeNonFood.Nullable = True
        Me.umeNonFood.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Currency
        Me.umeNonFood.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeNonFood.Size = New System.Drawing.Size(108, 21)
        Me.umeNonFood.TabIndex = 7
        Me.umeNonFood.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeNonFood.Tag = ""
        Me.umeNonFood.Value = Nothing
        '
        'umeFood
        '
        Me.umeFood.Location = New System.Drawing.Point(71, 63)
        Me.umeFood.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.umeFood.MaskInput = "$n,nnn,nnn,nnn.nn"
        Me.umeFood.MaxValue = New Decimal(New Integer() {-727379969, 232, 0, 131072})
        Me.umeFood.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.umeFood.Name = "umeFood"
        Me.umeFood.Nullable = True
        Me.umeFood.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Currency
        Me.umeFood.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeFood.Size = New System.Drawing.Size(108, 21)
        Me.umeFood.TabIndex = 5
        Me.umeFood.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeFood.Tag = "WIC"
        Me.umeFood.Value = Nothing
        '
        'lblAnnualWICPercent
        '
        Me.lblAnnualWICPercent.BackColor = System.Drawing.Color.Transparent
        Me.lblAnnualWICPercent.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAnnualWICPercent.Location = New System.Drawing.Point(182, 63)
        Me.lblAnnualWICPercent.Name = "lblAnnualWICPercent"
        Me.lblAnnualWICPercent.Size = New System.Drawing.Size(40, 20)
        Me.lblAnnualWICPercent.TabIndex = PadLength
        Me.lblAnnualWICPercent.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(83, 12)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(109, 23)
        Me.lblTotal.TabIndex = 0
        Me.lblTotal.Text = "Annual Sales Total"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherFood
        '
        Me.lblOtherFood.BackColor = System.Drawing.Color.Transparent
        Me.lblOtherFood.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherFood.Location = New System.Drawing.Point(3, 91)
        Me.lblOtherFood.Name = "lblOtherFood"
        Me.lblOtherFood.Size = New System.Drawing.Size(62, 23)
        Me.lblOtherFood.TabIndex = 6
        Me.lblOtherFood.Text = "Other Food"
        Me.lblOtherFood.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFood
        '
        Me.lblFood.BackColor = System.Drawing.Color.Transparent
        Me.lblFood.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFood.Location = New System.Drawing.Point(36, 62)
        Me.lblFood.Name = "lblFood"
        Me.lblFood.Size = New System.Drawing.Size(29, 23)
        Me.lblFood.TabIndex = 4
        Me.lblFood.Text = "WIC"
        Me.lblFood.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpMeasurements
        '
        Me.grpMeasurements.Controls.Add(Me.umeSquare)
        Me.grpMeasurements.Controls.Add(Me.umeCash)
        Me.grpMeasurements.Controls.Add(Me.umeCashier)
        Me.grpMeasurements.Controls.Add(Me.lblCashiers)
        Me.grpMeasurements.Controls.Add(Me.lblCashRegisters)
        Me.grpMeasurements.Controls.Add(Me.lblSquareFootage)
        Me.grpMeasurements.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMeasurements.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMeasurements.Location = New System.Drawing.Point(7, 52)
        Me.grpMeasurements.Name = "grpMeasurements"
        Me.grpMeasurements.Size = New System.Drawing.Size(184, 91)
        Me.grpMeasurements.TabIndex = 5
        Me.grpMeasurements.TabStop = False
        Me.grpMeasurements.Text = "Measurements"
        '
        'umeSquare
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.umeSquare.Appearance = Appearance5
        Me.umeSquare.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.umeSquare.InputMask = "nnnnnnnnn"
        Me.umeSquare.Location = New System.Drawing.Point(90, 16)
        Me.umeSquare.Name = "umeSquare"
        Me.umeSquare.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeSquare.Size = New System.Drawing.Size(80, 20)
        Me.umeSquare.TabIndex = 1
        Me.umeSquare.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeSquare.Tag = "SquareFootage"
        '
        'umeCash
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.umeCash.Appearance = Appearance6
        Me.umeCash.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.umeCash.InputMask = "nnnnn"
        Me.umeCash.Location = New System.Drawing.Point(91, 42)
        Me.umeCash.MaxValue = 99999
        Me.umeCash.MinValue = 0
        Me.umeCash.Name = "umeCash"
        Me.umeCash.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeCash.Size = New System.Drawing.Size(50, 20)
        Me.umeCash.TabIndex = 3
        Me.umeCash.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeCash.Tag = "Cash Registers"
        '
        'umeCashier
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.umeCashier.Appearance = Appearance7
        Me.umeCashier.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.umeCashier.InputMask = "nnnnn"
        Me.umeCashier.Location = New System.Drawing.Point(91, 67)
        Me.umeCashier.MaxValue = 99999
        Me.umeCashier.MinValue = 0
        Me.umeCashier.Name = "umeCashier"
        Me.umeCashier.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeCashier.Size = New System.Drawing.Size(50, 20)
        Me.umeCashier.TabIndex = 5
        Me.umeCashier.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeCashier.Tag = "Cashiers"
        '
        'lblCashiers
        '
        Me.lblCashiers.BackColor = System.Drawing.Color.Transparent
        Me.lblCashiers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCashiers.Location = New System.Drawing.Point(13, 65)
        Me.lblCashiers.Name = "lblCashiers"
        Me.lblCashiers.Size = New System.Drawing.Size(75, 23)
        Me.lblCashiers.TabIndex = 4
        Me.lblCashiers.Text = "Cashiers"
        Me.lblCashiers.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCashRegisters
        '
        Me.lblCashRegisters.BackColor = System.Drawing.Color.Transparent
        Me.lblCashRegisters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCashRegisters.Location = New System.Drawing.Point(5, 41)
        Me.lblCashRegisters.Name = "lblCashRegisters"
        Me.lblCashRegisters.Size = New System.Drawing.Size(83, 23)
        Me.lblCashRegisters.TabIndex = 2
        Me.lblCashRegisters.Text = "Cash Registers"
        Me.lblCashRegisters.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSquareFootage
        '
        Me.lblSquareFootage.BackColor = System.Drawing.Color.Transparent
        Me.lblSquareFootage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSquareFootage.Location = New System.Drawing.Point(3, 17)
        Me.lblSquareFootage.Name = "lblSquareFootage"
        Me.lblSquareFootage.Size = New System.Drawing.Size(85, 23)
        Me.lblSquareFootage.TabIndex = 0
        Me.lblSquareFootage.Text = "Square Footage"
        Me.lblSquareFootage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkScanForWICItems
        '
        Me.chkScanForWICItems.Enabled = False
        Me.chkScanForWICItems.Location = New System.Drawing.Point(137, 26)
        Me.chkScanForWICItems.Name = "chkScanForWICItems"
        Me.chkScanForWICItems.Size = New System.Drawing.Size(121, 24)
        Me.chkScanForWICItems.TabIndex = 4
        Me.chkScanForWICItems.Text = "Scan for WIC Items"
        '
        'chkEBT
        '
        Me.chkEBT.Location = New System.Drawing.Point(86, 26)
        Me.chkEBT.Name = "chkEBT"
        Me.chkEBT.Size = New System.Drawing.Size(47, 24)
        Me.chkEBT.TabIndex = 3
        Me.chkEBT.Text = "EBT"
        '
        'chkScanners
        '
        Me.chkScanners.Location = New System.Drawing.Point(7, 26)
        Me.chkScanners.Name = "chkScanners"
        Me.chkScanners.Size = New System.Drawing.Size(71, 24)
        Me.chkScanners.TabIndex = 2
        Me.chkScanners.Text = "Scanners"
        '
        'cboStoreType
        '
        Me.cboStoreType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStoreType.Location = New System.Drawing.Point(59, 0)
        Me.cboStoreType.Name = "cboStoreType"
        Me.cboStoreType.Size = New System.Drawing.Size(170, 21)
        Me.cboStoreType.TabIndex = 1
        Me.cboStoreType.Tag = "Store Type"
        '
        'lblStoreType
        '
        Me.lblStoreType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStoreType.Location = New System.Drawing.Point(-3, 0)
        Me.lblStoreType.Name = "lblStoreType"
        Me.lblStoreType.Size = New System.Drawing.Size(60, 20)
        Me.lblStoreType.TabIndex = 0
        Me.lblStoreType.Text = "Store Type"
        Me.lblStoreType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStateSalesTaxNumber
        '
        Me.txtStateSalesTaxNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStateSalesTaxNumber.Location = New System.Drawing.Point(209, 264)
        Me.txtStateSalesTaxNumber.MaxLength = PadLength
        Me.txtStateSalesTaxNumber.Name = "txtStateSalesTaxNumber"
        Me.txtStateSalesTaxNumber.Size = New System.Drawing.Size(112, 20)
        Me.txtStateSalesTaxNumber.TabIndex = 9
        Me.txtStateSalesTaxNumber.Tag = "State Sales Tax Number"
        '
        'txtFederalIDNumber
        '
        Me.txtFederalIDNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.txtFederalIDNumber.InputMask = "99-9999999"
        Me.txtFederalIDNumber.Location = New System.Drawing.Point(209, 289)
        Me.txtFederalIDNumber.Name = "txtFederalIDNumber"
        Me.txtFederalIDNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtFederalIDNumber.Size = New System.Drawing.Size(80, 20)
        Me.txtFederalIDNumber.TabIndex = 11
        Me.txtFederalIDNumber.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.txtFederalIDNumber.Tag = "Federal"
        Me.txtFederalIDNumber.Text = "-"
        '
        'ctlStoreInfo
        '
        Me.Controls.Add(Me.txtFederalIDNumber)
        Me.Controls.Add(Me.txtHealthID)
        Me.Controls.Add(Me.lblHealthID)
        Me.Controls.Add(Me.lblFederalIDNumber)
        Me.Controls.Add(Me.lblStateSalesTaxNumber)
        Me.Controls.Add(Me.grpKosherFoods)
        Me.Controls.Add(Me.grpFoodStampAuthorization)
        Me.Controls.Add(Me.grpBankInformation)
        Me.Controls.Add(Me.grpBusinessHours)
        Me.Controls.Add(Me.grpAnnualSales)
        Me.Controls.Add(Me.grpMeasurements)
        Me.Controls.Add(Me.chkScanForWICItems)
        Me.Controls.Add(Me.chkEBT)
        Me.Controls.Add(Me.chkScanners)
        Me.Controls.Add(Me.cboStoreType)
        Me.Controls.Add(Me.lblStoreType)
        Me.Controls.Add(Me.txtStateSalesTaxNumber)
        Me.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Name = "ctlStoreInfo"
        Me.Size = New System.Drawing.Size(719, 449)
        Me.grpKosherFoods.ResumeLayout(False)
        Me.grpFoodStampAuthorization.ResumeLayout(False)
        Me.grpFoodStampAuthorization.PerformLayout()
        CType(Me.uccAuthorizationDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBankInformation.ResumeLayout(False)
        Me.grpBankInformation.PerformLayout()
        Me.grpBusinessHours.ResumeLayout(False)
        Me.grpBusinessHours.PerformLayout()
        Me.grpAnnualSales.ResumeLayout(False)
        Me.grpAnnualSales.PerformLayout()
        CType(Me.umeTotalNonFood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umeTotalFood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umeOtherNon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umeAlcohol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umeTobacco, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umeSnapSalesNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umeAnnualSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umeNonFood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umeFood, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMeasurements.ResumeLayout(False)
        Me.grpMeasurements.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
