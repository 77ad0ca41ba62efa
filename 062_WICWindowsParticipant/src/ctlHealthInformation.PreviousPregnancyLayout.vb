#Region " Imports "

Imports WIC.Security
Imports WIC.Participant.BusinessLogicLayer
Imports WIC.Windows.FoodInstruments
Imports WIC.FoodInstruments
Imports WIC.Utilities
Imports WIC.Participant.TransferObjects
Imports WIC.Participant.Interfaces
Imports WIC.Common.Constants
Imports WIC.Common.BusinessEntities
Imports WIC.Windows.Common

#End Region

Partial Public Class ctlHealthInformation
    Inherits ctlParticipantControlBase


#Region " Component Modification "

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        'uccFoodPkg3VerifiedPregnancy
        Me.uccFoodPkg3VerifiedPregnancy.DateButtons.Add(DateButton1)
        Me.uccFoodPkg3VerifiedPregnancy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccFoodPkg3VerifiedPregnancy.Location = New System.Drawing.Point(408, 111)
        Me.uccFoodPkg3VerifiedPregnancy.MonthScrollChange = 1
        Me.uccFoodPkg3VerifiedPregnancy.Name = "uccFoodPkg3VerifiedPregnancy"
        Me.uccFoodPkg3VerifiedPregnancy.NonAutoSizeHeight = 21
        Me.uccFoodPkg3VerifiedPregnancy.NullDateLabel = ""
        Me.uccFoodPkg3VerifiedPregnancy.Size = New System.Drawing.Size(88, 21)
        Me.uccFoodPkg3VerifiedPregnancy.TabIndex = 13
        Me.uccFoodPkg3VerifiedPregnancy.Tag = "DateVerifiedPregnancy"
        Me.uccFoodPkg3VerifiedPregnancy.Value = ""
        Me.uccFoodPkg3VerifiedPregnancy.YearScrollChange = 1
        'uccLMPStartDate
        Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccLMPStartDate.Appearance = Appearance1
        Me.uccLMPStartDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccLMPStartDate.DateButtons.Add(DateButton2)
        Me.uccLMPStartDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccLMPStartDate.Location = New System.Drawing.Point(408, MaximumLbs)
        Me.uccLMPStartDate.Name = "uccLMPStartDate"
        Me.uccLMPStartDate.NonAutoSizeHeight = 21
        Me.uccLMPStartDate.NullDateLabel = ""
        Me.uccLMPStartDate.Size = New System.Drawing.Size(88, 21)
        Me.uccLMPStartDate.TabIndex = 7
        Me.uccLMPStartDate.Tag = "LMPStartDate"
        Me.uccLMPStartDate.Value = Nothing
        'uccExpectedDeliveryDate
        Appearance2.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance2.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccExpectedDeliveryDate.Appearance = Appearance2
        Me.uccExpectedDeliveryDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccExpectedDeliveryDate.DateButtons.Add(DateButton3)
        Me.uccExpectedDeliveryDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccExpectedDeliveryDate.Location = New System.Drawing.Point(408, 18)
        Me.uccExpectedDeliveryDate.MonthScrollChange = 1
        Me.uccExpectedDeliveryDate.Name = "uccExpectedDeliveryDate"
        Me.uccExpectedDeliveryDate.NonAutoSizeHeight = 21
        Me.uccExpectedDeliveryDate.NullDateLabel = ""
        Me.uccExpectedDeliveryDate.Size = New System.Drawing.Size(88, 21)
        Me.uccExpectedDeliveryDate.TabIndex = 6
        Me.uccExpectedDeliveryDate.Tag = "ExpectedDeliveryDate"
        Me.uccExpectedDeliveryDate.Value = Nothing
        Me.uccExpectedDeliveryDate.YearScrollChange = 1
        'chkHasNotYetReceivedPrenatalCare
        Me.chkHasNotYetReceivedPrenatalCare.BackColor = System.Drawing.Color.Transparent
        Me.chkHasNotYetReceivedPrenatalCare.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkHasNotYetReceivedPrenatalCare.Location = New System.Drawing.Point(12, 88)
        Me.chkHasNotYetReceivedPrenatalCare.Name = "chkHasNotYetReceivedPrenatalCare"
        Me.chkHasNotYetReceivedPrenatalCare.Size = New System.Drawing.Size(185, 20)
        Me.chkHasNotYetReceivedPrenatalCare.TabIndex = WICMotherMinimumAge
        Me.chkHasNotYetReceivedPrenatalCare.Text = "Has Not Received Prenatal Care"
        'chkGestationalDiabetesP
        Me.chkGestationalDiabetesP.BackColor = System.Drawing.Color.Transparent
        Me.chkGestationalDiabetesP.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkGestationalDiabetesP.Location = New System.Drawing.Point(180, MaximumLbs)
        Me.chkGestationalDiabetesP.Name = "chkGestationalDiabetesP"
        Me.chkGestationalDiabetesP.Size = New System.Drawing.Size(129, 20)
        Me.chkGestationalDiabetesP.TabIndex = 5
        Me.chkGestationalDiabetesP.Text = "Gestational Diabetes"
        'chkHypertensionP
        Me.chkHypertensionP.BackColor = System.Drawing.Color.Transparent
        Me.chkHypertensionP.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkHypertensionP.Location = New System.Drawing.Point(12, 64)
        Me.chkHypertensionP.Name = "chkHypertensionP"
        Me.chkHypertensionP.Size = New System.Drawing.Size(187, 20)
        Me.chkHypertensionP.TabIndex = 2
        Me.chkHypertensionP.Text = "Hypertension or Prehypertension"
        'chkDiabetesMellitusP
        Me.chkDiabetesMellitusP.BackColor = System.Drawing.Color.Transparent
        Me.chkDiabetesMellitusP.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDiabetesMellitusP.Location = New System.Drawing.Point(180, 18)
        Me.chkDiabetesMellitusP.Name = "chkDiabetesMellitusP"
        Me.chkDiabetesMellitusP.Size = New System.Drawing.Size(115, 20)
        Me.chkDiabetesMellitusP.TabIndex = 3
        Me.chkDiabetesMellitusP.Text = "Diabetes Mellitus"
        'lblFoodPkg3VerifiedPregnancy
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.lblFoodPkg3VerifiedPregnancy.Appearance = Appearance3
        Me.lblFoodPkg3VerifiedPregnancy.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFoodPkg3VerifiedPregnancy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFoodPkg3VerifiedPregnancy.Location = New System.Drawing.Point(243, 112)
        Me.lblFoodPkg3VerifiedPregnancy.Name = "lblFoodPkg3VerifiedPregnancy"
        Me.lblFoodPkg3VerifiedPregnancy.Size = New System.Drawing.Size(160, 18)
        Me.lblFoodPkg3VerifiedPregnancy.TabIndex = 19
        Me.lblFoodPkg3VerifiedPregnancy.Text = "Date Food Package III Verified"
        'chkRequiresFoodPkg3Pregnancy
        Me.chkRequiresFoodPkg3Pregnancy.BackColor = System.Drawing.Color.Transparent
        Me.chkRequiresFoodPkg3Pregnancy.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRequiresFoodPkg3Pregnancy.Location = New System.Drawing.Point(12, 112)
        Me.chkRequiresFoodPkg3Pregnancy.Name = "chkRequiresFoodPkg3Pregnancy"
        Me.chkRequiresFoodPkg3Pregnancy.Size = New System.Drawing.Size(168, 18)
        Me.chkRequiresFoodPkg3Pregnancy.TabIndex = 11
        Me.chkRequiresFoodPkg3Pregnancy.Text = "Requires Food Package III"
        'lblBMIText
        Appearance4.TextHAlignAsString = "Right"
        Appearance4.TextVAlignAsString = "Middle"
        Me.lblBMIText.Appearance = Appearance4
        Me.lblBMIText.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBMIText.Location = New System.Drawing.Point(519, 63)
        Me.lblBMIText.Name = "lblBMIText"
        Me.lblBMIText.Size = New System.Drawing.Size(120, 23)
        Me.lblBMIText.TabIndex = 16
        Me.lblBMIText.Text = "Pre-pregnancy BMI"
        'lblBMIValue
        Appearance5.ForeColor = System.Drawing.SystemColors.Highlight
        Appearance5.TextVAlignAsString = "Middle"
        Me.lblBMIValue.Appearance = Appearance5
        Me.lblBMIValue.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBMIValue.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblBMIValue.Location = New System.Drawing.Point(644, 63)
        Me.lblBMIValue.Name = "lblBMIValue"
        Me.lblBMIValue.Size = New System.Drawing.Size(52, 22)
        Me.lblBMIValue.TabIndex = 15
        'umePrePregnancyHeight
        Appearance6.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance6.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umePrePregnancyHeight.Appearance = Appearance6
        Me.umePrePregnancyHeight.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umePrePregnancyHeight.InputMask = "99"
        Me.umePrePregnancyHeight.Location = New System.Drawing.Point(644, 18)
        Me.umePrePregnancyHeight.Name = "umePrePregnancyHeight"
        Me.umePrePregnancyHeight.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umePrePregnancyHeight.Size = New System.Drawing.Size(MaximumLbs, 20)
        Me.umePrePregnancyHeight.TabIndex = 8
        Me.umePrePregnancyHeight.Tag = "PrePregnancyHeight"
        'lblPrePregnancyHeight
        Appearance7.TextHAlignAsString = "Right"
        Appearance7.TextVAlignAsString = "Middle"
        Me.lblPrePregnancyHeight.Appearance = Appearance7
        Me.lblPrePregnancyHeight.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPrePregnancyHeight.Location = New System.Drawing.Point(519, 17)
        Me.lblPrePregnancyHeight.Name = "lblPrePregnancyHeight"
        Me.lblPrePregnancyHeight.Size = New System.Drawing.Size(120, 23)
        Me.lblPrePregnancyHeight.TabIndex = 14
        Me.lblPrePregnancyHeight.Text = "Pre-pregnancy Height"
        'umePrePregnancyWeight
        Appearance8.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance8.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umePrePregnancyWeight.Appearance = Appearance8
        Me.umePrePregnancyWeight.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umePrePregnancyWeight.InputMask = "999"
        Me.umePrePregnancyWeight.Location = New System.Drawing.Point(644, MaximumLbs)
        Me.umePrePregnancyWeight.Name = "umePrePregnancyWeight"
        Me.umePrePregnancyWeight.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umePrePregnancyWeight.Size = New System.Drawing.Size(MaximumLbs, 20)
        Me.umePrePregnancyWeight.TabIndex = 9
        Me.umePrePregnancyWeight.Tag = "PrePregnancyWeight"
        'umeDatePrenatalCareBegan
        Appearance9.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance9.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeDatePrenatalCareBegan.Appearance = Appearance9
        Me.umeDatePrenatalCareBegan.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeDatePrenatalCareBegan.InputMask = "mm/yyyy"
        Me.umeDatePrenatalCareBegan.Location = New System.Drawing.Point(408, 88)
        Me.umeDatePrenatalCareBegan.Name = "umeDatePrenatalCareBegan"
        Me.umeDatePrenatalCareBegan.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeDatePrenatalCareBegan.Size = New System.Drawing.Size(48, 20)
        Me.umeDatePrenatalCareBegan.TabIndex = 12
        Me.umeDatePrenatalCareBegan.Tag = "DatePrenatalCareBegan"
        Me.umeDatePrenatalCareBegan.Text = "/"
        'chkPlanedCSection
        Me.chkPlanedCSection.BackColor = System.Drawing.Color.Transparent
        Me.chkPlanedCSection.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPlanedCSection.Location = New System.Drawing.Point(12, MaximumLbs)
        Me.chkPlanedCSection.Name = "chkPlanedCSection"
        Me.chkPlanedCSection.Size = New System.Drawing.Size(162, 20)
        Me.chkPlanedCSection.TabIndex = 1
        Me.chkPlanedCSection.Text = "Planned C-section"
        'lblExpectedDelivery
        Appearance10.TextHAlignAsString = "Right"
        Appearance10.TextVAlignAsString = "Middle"
        Me.lblExpectedDelivery.Appearance = Appearance10
        Me.lblExpectedDelivery.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblExpectedDelivery.Location = New System.Drawing.Point(307, 17)
        Me.lblExpectedDelivery.Name = "lblExpectedDelivery"
        Me.lblExpectedDelivery.Size = New System.Drawing.Size(96, 23)
        Me.lblExpectedDelivery.TabIndex = 0
        Me.lblExpectedDelivery.Text = "Expected Delivery"
        'lblDatePrenatalCareBegan
        Appearance11.TextHAlignAsString = "Right"
        Appearance11.TextVAlignAsString = "Middle"
        Me.lblDatePrenatalCareBegan.Appearance = Appearance11
        Me.lblDatePrenatalCareBegan.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDatePrenatalCareBegan.Location = New System.Drawing.Point(259, 87)
        Me.lblDatePrenatalCareBegan.Name = "lblDatePrenatalCareBegan"
        Me.lblDatePrenatalCareBegan.Size = New System.Drawing.Size(144, 23)
        Me.lblDatePrenatalCareBegan.TabIndex = 7
        Me.lblDatePrenatalCareBegan.Text = "Date Prenatal Care Began"
        'lblPrePregnancyWeight
        Appearance12.TextHAlignAsString = "Right"
        Appearance12.TextVAlignAsString = "Middle"
        Me.lblPrePregnancyWeight.Appearance = Appearance12
        Me.lblPrePregnancyWeight.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPrePregnancyWeight.Location = New System.Drawing.Point(519, 39)
        Me.lblPrePregnancyWeight.Name = "lblPrePregnancyWeight"
        Me.lblPrePregnancyWeight.Size = New System.Drawing.Size(120, 23)
        Me.lblPrePregnancyWeight.TabIndex = 9
        Me.lblPrePregnancyWeight.Text = "Pre-pregnancy Weight"
        'lblAgeAtConceptionText
        Appearance13.TextHAlignAsString = "Right"
        Appearance13.TextVAlignAsString = "Middle"
        Me.lblAgeAtConceptionText.Appearance = Appearance13
        Me.lblAgeAtConceptionText.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAgeAtConceptionText.Location = New System.Drawing.Point(519, 87)
        Me.lblAgeAtConceptionText.Name = "lblAgeAtConceptionText"
        Me.lblAgeAtConceptionText.Size = New System.Drawing.Size(120, 23)
        Me.lblAgeAtConceptionText.TabIndex = 11
        Me.lblAgeAtConceptionText.Text = "Age at Conception"
        'lblAgeAtConceptionValue
        Appearance14.ForeColor = System.Drawing.SystemColors.Highlight
        Appearance14.TextVAlignAsString = "Middle"
        Me.lblAgeAtConceptionValue.Appearance = Appearance14
        Me.lblAgeAtConceptionValue.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAgeAtConceptionValue.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblAgeAtConceptionValue.Location = New System.Drawing.Point(644, 88)
        Me.lblAgeAtConceptionValue.Name = "lblAgeAtConceptionValue"
        Me.lblAgeAtConceptionValue.Size = New System.Drawing.Size(52, 20)
        Me.lblAgeAtConceptionValue.TabIndex = 8
        'lblLMPStartDate
        Appearance15.TextHAlignAsString = "Right"
        Appearance15.TextVAlignAsString = "Middle"
        Me.lblLMPStartDate.Appearance = Appearance15
        Me.lblLMPStartDate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLMPStartDate.Location = New System.Drawing.Point(319, 39)
        Me.lblLMPStartDate.Name = "lblLMPStartDate"
        Me.lblLMPStartDate.Size = New System.Drawing.Size(84, 23)
        Me.lblLMPStartDate.TabIndex = 2
        Me.lblLMPStartDate.Text = "LMP Start Date"
        'chkExpectingMultipleBirths
        Me.chkExpectingMultipleBirths.BackColor = System.Drawing.Color.Transparent
        Me.chkExpectingMultipleBirths.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkExpectingMultipleBirths.Location = New System.Drawing.Point(12, 20)
        Me.chkExpectingMultipleBirths.Name = "chkExpectingMultipleBirths"
        Me.chkExpectingMultipleBirths.Size = New System.Drawing.Size(162, 16)
        Me.chkExpectingMultipleBirths.TabIndex = 0
        Me.chkExpectingMultipleBirths.Text = "Expecting Multiple Births"
        'grpPreviousPregnancyInformation
        Me.grpPreviousPregnancyInformation.BackColor = System.Drawing.Color.Transparent
        Me.grpPreviousPregnancyInformation.Controls.Add(Me.chkLiveBirth18MonthsPreg)
        Me.grpPreviousPregnancyInformation.Controls.Add(Me.umeNumberOfWicPregnancies)
        Me.grpPreviousPregnancyInformation.Controls.Add(Me.umeLastPregnancyEnded)
        Me.grpPreviousPregnancyInformation.Controls.Add(Me.umeNumOfPrevPreg20OrMoreWeeks)
        Me.grpPreviousPregnancyInformation.Controls.Add(Me.umeNumberOfLiveBirths)
        Me.grpPreviousPregnancyInformation.Controls.Add(Me.umeNumberOfPregnancies)
        Me.grpPreviousPregnancyInformation.Controls.Add(Me.lblNumOfPrevPreg20OrMoreWeeks)
        Me.grpPreviousPregnancyInformation.Controls.Add(Me.lblNumberOfWicPregnancies)
        Me.grpPreviousPregnancyInformation.Controls.Add(Me.lblNumberOfPregnancies)
        Me.grpPreviousPregnancyInformation.Controls.Add(Me.lblNumberOfLiveBirths)
        Me.grpPreviousPregnancyInformation.Controls.Add(Me.lblLastPregnancyEnded)
        Me.grpPreviousPregnancyInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPreviousPregnancyInformation.Location = New System.Drawing.Point(9, 198)
        Me.grpPreviousPregnancyInformation.Name = "grpPreviousPregnancyInformation"
        Me.grpPreviousPregnancyInformation.Size = New System.Drawing.Size(704, 72)
        Me.grpPreviousPregnancyInformation.TabIndex = 1
        Me.grpPreviousPregnancyInformation.TabStop = False
        Me.grpPreviousPregnancyInformation.Text = "Previous Pregnancy Information"
        'chkLiveBirth18MonthsPreg
        Me.chkLiveBirth18MonthsPreg.Enabled = True
        Me.chkLiveBirth18MonthsPreg.BackColor = System.Drawing.Color.Transparent
        Me.chkLiveBirth18MonthsPreg.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkLiveBirth18MonthsPreg.Location = New System.Drawing.Point(492, MaximumLbs)
        Me.chkLiveBirth18MonthsPreg.Name = "chkLiveBirth18MonthsPreg"
        Me.chkLiveBirth18MonthsPreg.Size = New System.Drawing.Size(192, 20)
        Me.chkLiveBirth18MonthsPreg.TabIndex = 6
        Me.chkLiveBirth18MonthsPreg.Tag = "LiveBirthWithin18MonthsPreg"
        Me.chkLiveBirth18MonthsPreg.Text = "Live Birth within 18 Months"
        'umeNumberOfWicPregnancies
        Appearance16.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance16.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeNumberOfWicPregnancies.Appearance = Appearance16
        Me.umeNumberOfWicPregnancies.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeNumberOfWicPregnancies.InputMask = "99"
        Me.umeNumberOfWicPregnancies.Location = New System.Drawing.Point(640, 16)
        Me.umeNumberOfWicPregnancies.Name = "umeNumberOfWicPregnancies"
        Me.umeNumberOfWicPregnancies.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeNumberOfWicPregnancies.Size = New System.Drawing.Size(28, 20)
        Me.umeNumberOfWicPregnancies.TabIndex = 5
        Me.umeNumberOfWicPregnancies.Tag = "NumberOfWicPregnancies"
        'umeLastPregnancyEnded
        Appearance17.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance17.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeLastPregnancyEnded.Appearance = Appearance17
        Me.umeLastPregnancyEnded.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeLastPregnancyEnded.InputMask = "mm/yyyy"
        Me.umeLastPregnancyEnded.Location = New System.Drawing.Point(408, MaximumLbs)
        Me.umeLastPregnancyEnded.Name = "umeLastPregnancyEnded"
        Me.umeLastPregnancyEnded.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeLastPregnancyEnded.Size = New System.Drawing.Size(48, 20)
        Me.umeLastPregnancyEnded.TabIndex = 4
        Me.umeLastPregnancyEnded.Tag = "LastPregnancyEnded"
        Me.umeLastPregnancyEnded.Text = "/"
        'umeNumOfPrevPreg20OrMoreWeeks
        Appearance18.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance18.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeNumOfPrevPreg20OrMoreWeeks.Appearance = Appearance18
        Me.umeNumOfPrevPreg20OrMoreWeeks.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeNumOfPrevPreg20OrMoreWeeks.InputMask = "99"
        Me.umeNumOfPrevPreg20OrMoreWeeks.Location = New System.Drawing.Point(223, MaximumLbs)
        Me.umeNumOfPrevPreg20OrMoreWeeks.Name = "umeNumOfPrevPreg20OrMoreWeeks"
        Me.umeNumOfPrevPreg20OrMoreWeeks.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeNumOfPrevPreg20OrMoreWeeks.Size = New System.Drawing.Size(28, 20)
        Me.umeNumOfPrevPreg20OrMoreWeeks.TabIndex = 2
        Me.umeNumOfPrevPreg20OrMoreWeeks.Tag = "NumberOfPreviousPregnancy20OrMoreWeeks"
        'umeNumberOfLiveBirths
        Appearance19.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance19.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeNumberOfLiveBirths.Appearance = Appearance19
        Me.umeNumberOfLiveBirths.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeNumberOfLiveBirths.InputMask = "99"
        Me.umeNumberOfLiveBirths.Location = New System.Drawing.Point(408, 16)
        Me.umeNumberOfLiveBirths.Name = "umeNumberOfLiveBirths"
        Me.umeNumberOfLiveBirths.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeNumberOfLiveBirths.Size = New System.Drawing.Size(28, 20)
        Me.umeNumberOfLiveBirths.TabIndex = 3
        Me.umeNumberOfLiveBirths.Tag = "NumberOfLiveBirths"
        'umeNumberOfPregnancies
        Appearance20.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance20.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeNumberOfPregnancies.Appearance = Appearance20
        Me.umeNumberOfPregnancies.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeNumberOfPregnancies.InputMask = "99"
        Me.umeNumberOfPregnancies.Location = New System.Drawing.Point(223, 16)
        Me.umeNumberOfPregnancies.Name = "umeNumberOfPregnancies"
        Me.umeNumberOfPregnancies.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeNumberOfPregnancies.Size = New System.Drawing.Size(28, 20)
        Me.umeNumberOfPregnancies.TabIndex = 1
        Me.umeNumberOfPregnancies.Tag = "NumberOfPregnancies"
        'lblNumOfPrevPreg20OrMoreWeeks
        Appearance21.TextHAlignAsString = "Right"
        Appearance21.TextVAlignAsString = "Middle"
        Me.lblNumOfPrevPreg20OrMoreWeeks.Appearance = Appearance21
        Me.lblNumOfPrevPreg20OrMoreWeeks.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNumOfPrevPreg20OrMoreWeeks.Location = New System.Drawing.Point(1, 39)
        Me.lblNumOfPrevPreg20OrMoreWeeks.Name = "lblNumOfPrevPreg20OrMoreWeeks"
        Me.lblNumOfPrevPreg20OrMoreWeeks.Size = New System.Drawing.Size(218, 23)
        Me.lblNumOfPrevPreg20OrMoreWeeks.TabIndex = 6
        Me.lblNumOfPrevPreg20OrMoreWeeks.Text = "Number of Pregnancies 20 or more Weeks"
        'lblNumberOfWicPregnancies
        Appearance22.TextHAlignAsString = "Right"
        Appearance22.TextVAlignAsString = "Middle"
        Me.lblNumberOfWicPregnancies.Appearance = Appearance22
        Me.lblNumberOfWicPregnancies.Location = New System.Drawing.Point(478, 15)
        Me.lblNumberOfWicPregnancies.Name = "lblNumberOfWicPregnancies"
        Me.lblNumberOfWicPregnancies.Size = New System.Drawing.Size(157, 23)
        Me.lblNumberOfWicPregnancies.TabIndex = 25
        Me.lblNumberOfWicPregnancies.Text = "Number of WIC Pregnancies"
        'lblNumberOfPregnancies
        Appearance23.TextHAlignAsString = "Right"
        Appearance23.TextVAlignAsString = "Middle"
        Me.lblNumberOfPregnancies.Appearance = Appearance23
        Me.lblNumberOfPregnancies.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNumberOfPregnancies.Location = New System.Drawing.Point(25, 15)
        Me.lblNumberOfPregnancies.Name = "lblNumberOfPregnancies"
        Me.lblNumberOfPregnancies.Size = New System.Drawing.Size(194, 23)
        Me.lblNumberOfPregnancies.TabIndex = 0
        Me.lblNumberOfPregnancies.Text = "Number of Pregnancies"
        'lblNumberOfLiveBirths
        Appearance24.TextHAlignAsString = "Right"
        Appearance24.TextVAlignAsString = "Middle"
        Me.lblNumberOfLiveBirths.Appearance = Appearance24
        Me.lblNumberOfLiveBirths.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNumberOfLiveBirths.Location = New System.Drawing.Point(284, 15)
        Me.lblNumberOfLiveBirths.Name = "lblNumberOfLiveBirths"
        Me.lblNumberOfLiveBirths.Size = New System.Drawing.Size(119, 23)
        Me.lblNumberOfLiveBirths.TabIndex = 2
        Me.lblNumberOfLiveBirths.Text = "Number of Live Births"
        'lblLastPregnancyEnded
        Appearance25.TextHAlignAsString = "Right"
        Appearance25.TextVAlignAsString = "Middle"
        Me.lblLastPregnancyEnded.Appearance = Appearance25
        Me.lblLastPregnancyEnded.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLastPregnancyEnded.Location = New System.Drawing.Point(284, 39)
        Me.lblLastPregnancyEnded.Name = "lblLastPregnancyEnded"
        Me.lblLastPregnancyEnded.Size = New System.Drawing.Size(119, 23)
        Me.lblLastPregnancyEnded.TabIndex = 8
        Me.lblLastPregnancyEnded.Text = "Last Pregnancy Ended"
        'grpPregnancyHistory
        Me.grpPregnancyHistory.BackColor = System.Drawing.Color.Transparent
        Me.grpPregnancyHistory.Controls.Add(Me.chkHistoryOfPreeclampsiaP)
        Me.grpPregnancyHistory.Controls.Add(Me.chkHistoryOfGestationalDiabetesP)
        Me.grpPregnancyHistory.Controls.Add(Me.chkFetalOrNeonatalLoss)
        Me.grpPregnancyHistory.Controls.Add(Me.chkPrematureBirth)
        Me.grpPregnancyHistory.Controls.Add(Me.chkLowBirthWeight)
        Me.grpPregnancyHistory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPregnancyHistory.Location = New System.Drawing.Point(9, 450)
        Me.grpPregnancyHistory.Name = "grpPregnancyHistory"
        Me.grpPregnancyHistory.Size = New System.Drawing.Size(704, 67)
        Me.grpPregnancyHistory.TabIndex = 5
        Me.grpPregnancyHistory.TabStop = False
        Me.grpPregnancyHistory.Text = "Any Pregnancy History"
        'chkHistoryOfPreeclampsiaP
        Me.chkHistoryOfPreeclampsiaP.BackColor = System.Drawing.Color.Transparent
        Me.chkHistoryOfPreeclampsiaP.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkHistoryOfPreeclampsiaP.Location = New System.Drawing.Point(178, 39)
        Me.chkHistoryOfPreeclampsiaP.Name = "chkHistoryOfPreeclampsiaP"
        Me.chkHistoryOfPreeclampsiaP.Size = New System.Drawing.Size(106, 20)
        Me.chkHistoryOfPreeclampsiaP.TabIndex = 4
        Me.chkHistoryOfPreeclampsiaP.Tag = "Preeclampsia"
        Me.chkHistoryOfPreeclampsiaP.Text = "Preeclampsia"
        'chkHistoryOfGestationalDiabetesP
        Me.chkHistoryOfGestationalDiabetesP.BackColor = System.Drawing.Color.Transparent
        Me.chkHistoryOfGestationalDiabetesP.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkHistoryOfGestationalDiabetesP.Location = New System.Drawing.Point(12, 39)
        Me.chkHistoryOfGestationalDiabetesP.Name = "chkHistoryOfGestationalDiabetesP"
        Me.chkHistoryOfGestationalDiabetesP.Size = New System.Drawing.Size(134, 20)
        Me.chkHistoryOfGestationalDiabetesP.TabIndex = 2
        Me.chkHistoryOfGestationalDiabetesP.Tag = "GestationalDiabetes"
        Me.chkHistoryOfGestationalDiabetesP.Text = "Gestational Diabetes"
        'chkFetalOrNeonatalLoss
        Me.chkFetalOrNeonatalLoss.BackColor = System.Drawing.Color.Transparent
        Me.chkFetalOrNeonatalLoss.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkFetalOrNeonatalLoss.Location = New System.Drawing.Point(320, 16)
        Me.chkFetalOrNeonatalLoss.Name = "chkFetalOrNeonatalLoss"
        Me.chkFetalOrNeonatalLoss.Size = New System.Drawing.Size(376, 20)
        Me.chkFetalOrNeonatalLoss.TabIndex = 5
        Me.chkFetalOrNeonatalLoss.Tag = "FetalOrNeonatal Loss"
        Me.chkFetalOrNeonatalLoss.Text = "Fetal or Neonatal Loss or 2 or more Spontaneous Abortions"
        'chkPrematureBirth
        Me.chkPrematureBirth.BackColor = System.Drawing.Color.Transparent
        Me.chkPrematureBirth.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPrematureBirth.Location = New System.Drawing.Point(178, 16)
        Me.chkPrematureBirth.Name = "chkPrematureBirth"
        Me.chkPrematureBirth.Size = New System.Drawing.Size(106, 20)
        Me.chkPrematureBirth.TabIndex = 3
        Me.chkPrematureBirth.Tag = "PrematureBirth"
        Me.chkPrematureBirth.Text = "Premature Birth"
        'chkLowBirthWeight
        Me.chkLowBirthWeight.BackColor = System.Drawing.Color.Transparent
        Me.chkLowBirthWeight.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkLowBirthWeight.Location = New System.Drawing.Point(12, 16)
        Me.chkLowBirthWeight.Name = "chkLowBirthWeight"
        Me.chkLowBirthWeight.Size = New System.Drawing.Size(114, 20)
        Me.chkLowBirthWeight.TabIndex = 1
        Me.chkLowBirthWeight.Tag = "LowBirthWeight"
        Me.chkLowBirthWeight.Text = "Low Birth Weight"
        'grpAlcoholIntake
        Me.grpAlcoholIntake.BackColor = System.Drawing.Color.Transparent
        Me.grpAlcoholIntake.Controls.Add(Me.umeAlcDrinksPerWeekCurrent)
        Me.grpAlcoholIntake.Controls.Add(Me.umeAlcDrinksPerWeek3Months)
        Me.grpAlcoholIntake.Controls.Add(Me.lblAlcoholDrinksPerWeekCurrent)
        Me.grpAlcoholIntake.Controls.Add(Me.lblAlcoholDrinksPerWeek3Months)
        Me.grpAlcoholIntake.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAlcoholIntake.Location = New System.Drawing.Point(435, 331)
        Me.grpAlcoholIntake.Name = "grpAlcoholIntake"
        Me.grpAlcoholIntake.Size = New System.Drawing.Size(278, 116)
        Me.grpAlcoholIntake.TabIndex = 4
        Me.grpAlcoholIntake.TabStop = False
        Me.grpAlcoholIntake.Text = "Alcohol Intake"
        'umeAlcDrinksPerWeekCurrent
        Appearance26.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance26.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeAlcDrinksPerWeekCurrent.Appearance = Appearance26
        Me.umeAlcDrinksPerWeekCurrent.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeAlcDrinksPerWeekCurrent.InputMask = "99"
        Me.umeAlcDrinksPerWeekCurrent.Location = New System.Drawing.Point(228, 41)
        Me.umeAlcDrinksPerWeekCurrent.Name = "umeAlcDrinksPerWeekCurrent"
        Me.umeAlcDrinksPerWeekCurrent.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeAlcDrinksPerWeekCurrent.Size = New System.Drawing.Size(28, 20)
        Me.umeAlcDrinksPerWeekCurrent.TabIndex = 2
        Me.umeAlcDrinksPerWeekCurrent.Tag = "AlcoholDrinksWeekCurrent"
        'umeAlcDrinksPerWeek3Months
        Appearance27.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance27.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeAlcDrinksPerWeek3Months.Appearance = Appearance27
        Me.umeAlcDrinksPerWeek3Months.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeAlcDrinksPerWeek3Months.InputMask = "99"
        Me.umeAlcDrinksPerWeek3Months.Location = New System.Drawing.Point(228, 17)
        Me.umeAlcDrinksPerWeek3Months.Name = "umeAlcDrinksPerWeek3Months"
        Me.umeAlcDrinksPerWeek3Months.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeAlcDrinksPerWeek3Months.Size = New System.Drawing.Size(28, 20)
        Me.umeAlcDrinksPerWeek3Months.TabIndex = 1
        Me.umeAlcDrinksPerWeek3Months.Tag = "AlcoholDrinksPerWeek"
        Me.umeAlcDrinksPerWeek3Months.Text = "CurrentAlcoholDrinksPerWeek"
        'lblAlcoholDrinksPerWeekCurrent
        Appearance28.TextHAlignAsString = "Right"
        Appearance28.TextVAlignAsString = "Middle"
        Me.lblAlcoholDrinksPerWeekCurrent.Appearance = Appearance28
        Me.lblAlcoholDrinksPerWeekCurrent.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAlcoholDrinksPerWeekCurrent.Location = New System.Drawing.Point(2, MaximumLbs)
        Me.lblAlcoholDrinksPerWeekCurrent.Name = "lblAlcoholDrinksPerWeekCurrent"
        Me.lblAlcoholDrinksPerWeekCurrent.Size = New System.Drawing.Size(221, 23)
        Me.lblAlcoholDrinksPerWeekCurrent.TabIndex = 2
        Me.lblAlcoholDrinksPerWeekCurrent.Text = "Drinks/Week Current"
        'lblAlcoholDrinksPerWeek3Months
        Appearance29.TextHAlignAsString = "Right"
        Appearance29.TextVAlignAsString = "Middle"
        Me.lblAlcoholDrinksPerWeek3Months.Appearance = Appearance29
        Me.lblAlcoholDrinksPerWeek3Months.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAlcoholDrinksPerWeek3Months.Location = New System.Drawing.Point(2, 16)
        Me.lblAlcoholDrinksPerWeek3Months.Name = "lblAlcoholDrinksPerWeek3Months"
        Me.lblAlcoholDrinksPerWeek3Months.Size = New System.Drawing.Size(221, 23)
        Me.lblAlcoholDrinksPerWeek3Months.TabIndex = 0
        Me.lblAlcoholDrinksPerWeek3Months.Text = "Drinks/Week - 3 Months Prior to Pregnancy"
        'pnlChild
        Me.pnlChild.Controls.Add(Me.grpHealthInformation)
        Me.pnlChild.Controls.Add(Me.grpFeedingInfo)
        Me.pnlChild.Controls.Add(Me.grpMotherInfo)
        Me.pnlChild.Controls.Add(Me.grpBirthInfo)
        Me.pnlChild.Controls.Add(Me.grpMedicalCondition)
        Me.pnlChild.Location = New System.Drawing.Point(0, 0)
        Me.pnlChild.Name = "pnlChild"
        Me.pnlChild.Size = New System.Drawing.Size(752, 461)
        Me.pnlChild.TabIndex = 0
        'grpHealthInformation
        Me.grpHealthInformation.Controls.Add(Me.ucboHouseholdSmokingChild)
        Me.grpHealthInformation.Controls.Add(Me.ucboTVVideoViewing)
        Me.grpHealthInformation.Controls.Add(Me.lblHouseholdSmokingChild)
        Me.grpHealthInformation.Controls.Add(Me.lblTVVideoViewing)
        Me.grpHealthInformation.Location = New System.Drawing.Point(12, 400)
        Me.grpHealthInformation.Name = "grpHealthInformation"
        Me.grpHealthInformation.Size = New System.Drawing.Size(408, 42)
        Me.grpHealthInformation.TabIndex = 3
        Me.grpHealthInformation.TabStop = False
        Me.grpHealthInformation.Text = MessageCaption
        'Household Smoking Child
        Appearance30.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance30.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboHouseholdSmokingChild.Appearance = Appearance30
        Me.ucboHouseholdSmokingChild.AutoSize = False
        Me.ucboHouseholdSmokingChild.CheckedListSettings.CheckStateMember = ""
        Me.ucboHouseholdSmokingChild.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide

    End Sub

#End Region

#End Region

End Class
