#Region " Imports "

Imports Infragistics.Win

Imports Wic.Windows.Common
Imports Wic.WicConstants

#End Region

Partial Public Class ctlHealthInformation
    Inherits ctlParticipantControlBase

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton22 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton24 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton25 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance95b As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton23 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        '
        'uccLMPStartDatePostpartum
        '
        Me.uccLMPStartDatePostpartum.Tag = "LMPStartDatePostpartum"
        Me.uccLMPStartDatePostpartum.Value = Nothing
        Me.uccLMPStartDatePostpartum.YearScrollChange = 1
        '
        'uccHospitalDischargeDate
        '
        Appearance90.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance90.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccHospitalDischargeDate.Appearance = Appearance90
        Me.uccHospitalDischargeDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccHospitalDischargeDate.DateButtons.Add(DateButton22)
        Me.uccHospitalDischargeDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccHospitalDischargeDate.Location = New System.Drawing.Point(142, MaximumIns)
        Me.uccHospitalDischargeDate.MonthScrollChange = 1
        Me.uccHospitalDischargeDate.Name = "uccHospitalDischargeDate"
        Me.uccHospitalDischargeDate.NonAutoSizeHeight = 21
        Me.uccHospitalDischargeDate.NullDateLabel = ""
        Me.uccHospitalDischargeDate.Size = New System.Drawing.Size(88, 21)
        Me.uccHospitalDischargeDate.TabIndex = 90
        Me.uccHospitalDischargeDate.Tag = "HospitalDischargeDate"
        Me.uccHospitalDischargeDate.Value = Nothing
        Me.uccHospitalDischargeDate.YearScrollChange = 1
        '
        'uccActualDeliveryDate
        '
        Appearance97.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance97.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccActualDeliveryDate.Appearance = Appearance97
        Me.uccActualDeliveryDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccActualDeliveryDate.DateButtons.Add(DateButton24)
        Me.uccActualDeliveryDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccActualDeliveryDate.Location = New System.Drawing.Point(142, 74)
        Me.uccActualDeliveryDate.MonthScrollChange = 1
        Me.uccActualDeliveryDate.Name = "uccActualDeliveryDate"
        Me.uccActualDeliveryDate.NonAutoSizeHeight = 21
        Me.uccActualDeliveryDate.NullDateLabel = ""
        Me.uccActualDeliveryDate.Size = New System.Drawing.Size(88, 21)
        Me.uccActualDeliveryDate.TabIndex = 30
        Me.uccActualDeliveryDate.Tag = "ActualDeliveryDate"
        Me.uccActualDeliveryDate.Value = Nothing
        Me.uccActualDeliveryDate.YearScrollChange = 1
        '
        'uccExpectedDeliveryPostpartum
        '
        Appearance98.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance98.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccExpectedDeliveryPostpartum.Appearance = Appearance98
        Me.uccExpectedDeliveryPostpartum.BackColor = System.Drawing.SystemColors.Window
        Me.uccExpectedDeliveryPostpartum.DateButtons.Add(DateButton25)
        Me.uccExpectedDeliveryPostpartum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccExpectedDeliveryPostpartum.Location = New System.Drawing.Point(142, 24)
        Me.uccExpectedDeliveryPostpartum.MonthScrollChange = 1
        Me.uccExpectedDeliveryPostpartum.Name = "uccExpectedDeliveryPostpartum"
        Me.uccExpectedDeliveryPostpartum.NonAutoSizeHeight = 21
        Me.uccExpectedDeliveryPostpartum.NullDateLabel = ""
        Me.uccExpectedDeliveryPostpartum.Size = New System.Drawing.Size(88, 21)
        Me.uccExpectedDeliveryPostpartum.TabIndex = WICMotherMinimumAge
        Me.uccExpectedDeliveryPostpartum.Tag = "ExpectedDeliveryPostpartum"
        Me.uccExpectedDeliveryPostpartum.Value = Nothing
        Me.uccExpectedDeliveryPostpartum.YearScrollChange = 1
        '
        'lblExpectedDeliveryPostpartum
        '
        Appearance89.TextHAlignAsString = "Right"
        Appearance89.TextVAlignAsString = "Middle"
        Me.lblExpectedDeliveryPostpartum.Appearance = Appearance89
        Me.lblExpectedDeliveryPostpartum.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblExpectedDeliveryPostpartum.Location = New System.Drawing.Point(41, 23)
        Me.lblExpectedDeliveryPostpartum.Name = "lblExpectedDeliveryPostpartum"
        Me.lblExpectedDeliveryPostpartum.Size = New System.Drawing.Size(96, 23)
        Me.lblExpectedDeliveryPostpartum.TabIndex = 23
        Me.lblExpectedDeliveryPostpartum.Text = "Expected Delivery"
        '
        'lblLMPStartDatePostpartum
        '
        Appearance101.TextHAlignAsString = "Right"
        Appearance101.TextVAlignAsString = "Middle"
        Me.lblLMPStartDatePostpartum.Appearance = Appearance101
        Me.lblLMPStartDatePostpartum.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLMPStartDatePostpartum.Location = New System.Drawing.Point(53, 48)
        Me.lblLMPStartDatePostpartum.Name = "lblLMPStartDatePostpartum"
        Me.lblLMPStartDatePostpartum.Size = New System.Drawing.Size(84, 23)
        Me.lblLMPStartDatePostpartum.TabIndex = 24
        Me.lblLMPStartDatePostpartum.Text = "LMP Start Date"
        '
        'lblDatePrenatalCareBeganPP
        '
        Appearance105.TextHAlignAsString = "Right"
        Appearance105.TextVAlignAsString = "Middle"
        Me.lblDatePrenatalCareBeganPP.Appearance = Appearance105
        Me.lblDatePrenatalCareBeganPP.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDatePrenatalCareBeganPP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDatePrenatalCareBeganPP.Location = New System.Drawing.Point(252, 178)
        Me.lblDatePrenatalCareBeganPP.Name = "lblDatePrenatalCareBeganPP"
        Me.lblDatePrenatalCareBeganPP.Size = New System.Drawing.Size(160, 18)
        Me.lblDatePrenatalCareBeganPP.TabIndex = 22
        Me.lblDatePrenatalCareBeganPP.Text = "Date Prenatal Care Began"
        '
        'chkDidNotRecPrenatalCarePP
        '
        Me.chkDidNotRecPrenatalCarePP.BackColor = System.Drawing.Color.Transparent
        Me.chkDidNotRecPrenatalCarePP.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDidNotRecPrenatalCarePP.Location = New System.Drawing.Point(14, 179)
        Me.chkDidNotRecPrenatalCarePP.Name = "chkDidNotRecPrenatalCarePP"
        Me.chkDidNotRecPrenatalCarePP.Size = New System.Drawing.Size(204, 18)
        Me.chkDidNotRecPrenatalCarePP.TabIndex = 140
        Me.chkDidNotRecPrenatalCarePP.Text = "Did Not Receive Prenatal Care"
        '
        'lblFoodPkg3Verified
        '
        Appearance8.TextHAlignAsString = "Right"
        Appearance8.TextVAlignAsString = "Middle"
        Me.lblFoodPkg3Verified.Appearance = Appearance8
        Me.lblFoodPkg3Verified.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFoodPkg3Verified.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFoodPkg3Verified.Location = New System.Drawing.Point(253, 154)
        Me.lblFoodPkg3Verified.Name = "lblFoodPkg3Verified"
        Me.lblFoodPkg3Verified.Size = New System.Drawing.Size(160, 18)
        Me.lblFoodPkg3Verified.TabIndex = 16
        Me.lblFoodPkg3Verified.Text = "Date Food Package III Verified"
        '
        'chkHypertensionPP
        '
        Me.chkHypertensionPP.BackColor = System.Drawing.Color.Transparent
        Me.chkHypertensionPP.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkHypertensionPP.Location = New System.Drawing.Point(496, 74)
        Me.chkHypertensionPP.Name = "chkHypertensionPP"
        Me.chkHypertensionPP.Size = New System.Drawing.Size(204, 18)
        Me.chkHypertensionPP.TabIndex = 80
        Me.chkHypertensionPP.Text = "Hypertension or Prehypertension"
        '
        'chkRequiresFoodPkg3
        '
        Me.chkRequiresFoodPkg3.BackColor = System.Drawing.Color.Transparent
        Me.chkRequiresFoodPkg3.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRequiresFoodPkg3.Location = New System.Drawing.Point(14, 155)
        Me.chkRequiresFoodPkg3.Name = "chkRequiresFoodPkg3"
        Me.chkRequiresFoodPkg3.Size = New System.Drawing.Size(168, 18)
        Me.chkRequiresFoodPkg3.TabIndex = 120
        Me.chkRequiresFoodPkg3.Text = "Requires Food Package III"
        '
        'chkDiabetesMellitusPP
        '
        Me.chkDiabetesMellitusPP.BackColor = System.Drawing.Color.Transparent
        Me.chkDiabetesMellitusPP.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDiabetesMellitusPP.Location = New System.Drawing.Point(496, 51)
        Me.chkDiabetesMellitusPP.Name = "chkDiabetesMellitusPP"
        Me.chkDiabetesMellitusPP.Size = New System.Drawing.Size(130, 18)
        Me.chkDiabetesMellitusPP.TabIndex = 70
        Me.chkDiabetesMellitusPP.Text = "Diabetes Mellitus"
        '
        'umeDatePrenatalCareBeganPP
        '
        Appearance107.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance107.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeDatePrenatalCareBeganPP.Appearance = Appearance107
        Me.umeDatePrenatalCareBeganPP.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeDatePrenatalCareBeganPP.InputMask = "mm/yyyy"
        Me.umeDatePrenatalCareBeganPP.Location = New System.Drawing.Point(419, 177)
        Me.umeDatePrenatalCareBeganPP.Name = "umeDatePrenatalCareBeganPP"
        Me.umeDatePrenatalCareBeganPP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeDatePrenatalCareBeganPP.Size = New System.Drawing.Size(48, 20)
        Me.umeDatePrenatalCareBeganPP.TabIndex = 150
        Me.umeDatePrenatalCareBeganPP.Tag = "DatePrenatalCareBeganPostpartum"
        Me.umeDatePrenatalCareBeganPP.Text = "/"
        '
        'chkOnWicDuringPregnancy
        '
        Me.chkOnWicDuringPregnancy.BackColor = System.Drawing.Color.Transparent
        Me.chkOnWicDuringPregnancy.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkOnWicDuringPregnancy.Location = New System.Drawing.Point(14, 130)
        Me.chkOnWicDuringPregnancy.Name = "chkOnWicDuringPregnancy"
        Me.chkOnWicDuringPregnancy.Size = New System.Drawing.Size(224, 18)
        Me.chkOnWicDuringPregnancy.TabIndex = 110
        Me.chkOnWicDuringPregnancy.Text = "On WIC During Most Recent Pregnancy"
        '
        'umeWeightAtDelivery
        '
        Appearance102.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance102.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeWeightAtDelivery.Appearance = Appearance102
        Me.umeWeightAtDelivery.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeWeightAtDelivery.InputMask = "nnn"
        Me.umeWeightAtDelivery.Location = New System.Drawing.Point(419, 50)
        Me.umeWeightAtDelivery.Name = "umeWeightAtDelivery"
        Me.umeWeightAtDelivery.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeWeightAtDelivery.Size = New System.Drawing.Size(50, 20)
        Me.umeWeightAtDelivery.TabIndex = 50
        Me.umeWeightAtDelivery.Tag = "WeightAtDelivery"
        '
        'umeWeightGained
        '
        Appearance103.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance103.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeWeightGained.Appearance = Appearance103
        Me.umeWeightGained.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeWeightGained.InputMask = "-nn"
        Me.umeWeightGained.Location = New System.Drawing.Point(419, 25)
        Me.umeWeightGained.MaxValue = 97
        Me.umeWeightGained.MinValue = -97
        Me.umeWeightGained.Name = "umeWeightGained"
        Me.umeWeightGained.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeWeightGained.Size = New System.Drawing.Size(50, 20)
        Me.umeWeightGained.TabIndex = MaximumLbs
        Me.umeWeightGained.Tag = "WeightGainedDuringPregnancy"
        '
        'chkCSectionDelivery
        '
        Me.chkCSectionDelivery.BackColor = System.Drawing.Color.Transparent
        Me.chkCSectionDelivery.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkCSectionDelivery.Location = New System.Drawing.Point(496, 27)
        Me.chkCSectionDelivery.Name = "chkCSectionDelivery"
        Me.chkCSectionDelivery.Size = New System.Drawing.Size(204, 18)
        Me.chkCSectionDelivery.TabIndex = 60
        Me.chkCSectionDelivery.Text = "C-section Delivery"
        '
        'btnInfantsBornFromThisPregnancy
        '
        Me.btnInfantsBornFromThisPregnancy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnInfantsBornFromThisPregnancy.Location = New System.Drawing.Point(572, 155)
        Me.btnInfantsBornFromThisPregnancy.Name = "btnInfantsBornFromThisPregnancy"
        Me.btnInfantsBornFromThisPregnancy.Size = New System.Drawing.Size(120, MaximumLbs)
        Me.btnInfantsBornFromThisPregnancy.TabIndex = 160
        Me.btnInfantsBornFromThisPregnancy.Text = "&Infant(s) Born from This Pregnancy"
        '
        'cboBirthingFacility
        '
        Me.cboBirthingFacility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthingFacility.Location = New System.Drawing.Point(332, 97)
        Me.cboBirthingFacility.Name = "cboBirthingFacility"
        Me.cboBirthingFacility.Size = New System.Drawing.Size(357, 21)
        Me.cboBirthingFacility.TabIndex = 100
        Me.cboBirthingFacility.Tag = "BirthingFacility"
        '
        'lblWeightAtDelivery
        '
        Appearance18.TextHAlignAsString = "Right"
        Appearance18.TextVAlignAsString = "Middle"
        Me.lblWeightAtDelivery.Appearance = Appearance18
        Me.lblWeightAtDelivery.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWeightAtDelivery.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWeightAtDelivery.Location = New System.Drawing.Point(243, 51)
        Me.lblWeightAtDelivery.Name = "lblWeightAtDelivery"
        Me.lblWeightAtDelivery.Size = New System.Drawing.Size(171, 18)
        Me.lblWeightAtDelivery.TabIndex = 6
        Me.lblWeightAtDelivery.Text = "Weight at Delivery"
        '
        'lblBirthingFacility
        '
        Appearance28.TextHAlignAsString = "Right"
        Appearance28.TextVAlignAsString = "Middle"
        Me.lblBirthingFacility.Appearance = Appearance28
        Me.lblBirthingFacility.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBirthingFacility.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBirthingFacility.Location = New System.Drawing.Point(239, MaximumIns)
        Me.lblBirthingFacility.Name = "lblBirthingFacility"
        Me.lblBirthingFacility.Size = New System.Drawing.Size(86, 18)
        Me.lblBirthingFacility.TabIndex = 8
        Me.lblBirthingFacility.Text = "Birthing Facility"
        '
        'lblWeightGained
        '
        Appearance95.TextHAlignAsString = "Right"
        Appearance95.TextVAlignAsString = "Middle"
        Me.lblWeightGained.Appearance = Appearance95
        Me.lblWeightGained.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWeightGained.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWeightGained.Location = New System.Drawing.Point(243, 26)
        Me.lblWeightGained.Name = "lblWeightGained"
        Me.lblWeightGained.Size = New System.Drawing.Size(171, 18)
        Me.lblWeightGained.TabIndex = 2
        Me.lblWeightGained.Text = "Weight Gained during Pregnancy"
        '
        'lblActualDeliveryDate
        '
        Appearance19.TextHAlignAsString = "Right"
        Appearance19.TextVAlignAsString = "Middle"
        Me.lblActualDeliveryDate.Appearance = Appearance19
        Me.lblActualDeliveryDate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblActualDeliveryDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblActualDeliveryDate.Location = New System.Drawing.Point(11, 75)
        Me.lblActualDeliveryDate.Name = "lblActualDeliveryDate"
        Me.lblActualDeliveryDate.Size = New System.Drawing.Size(126, 18)
        Me.lblActualDeliveryDate.TabIndex = 0
        Me.lblActualDeliveryDate.Text = "Actual Delivery Date"
        '
        'lblHospitalDischargeDate
        '
        Appearance94.TextHAlignAsString = "Right"
        Appearance94.TextVAlignAsString = "Middle"
        Me.lblHospitalDischargeDate.Appearance = Appearance94
        Me.lblHospitalDischargeDate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblHospitalDischargeDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHospitalDischargeDate.Location = New System.Drawing.Point(11, 100)
        Me.lblHospitalDischargeDate.Name = "lblHospitalDischargeDate"
        Me.lblHospitalDischargeDate.Size = New System.Drawing.Size(126, 18)
        Me.lblHospitalDischargeDate.TabIndex = 4
        Me.lblHospitalDischargeDate.Text = "Hospital Discharge Date"
        '
        'utpPregnancyInformation
        '
        Me.utpPregnancyInformation.Controls.Add(Me.grpCigaretteUsage)
        Me.utpPregnancyInformation.Controls.Add(Me.grpMultivitaminConsumption)
        Me.utpPregnancyInformation.Controls.Add(Me.grpCurrentPregnancyInformation)
        Me.utpPregnancyInformation.Controls.Add(Me.grpPreviousPregnancyInformation)
        Me.utpPregnancyInformation.Controls.Add(Me.grpPregnancyHistory)
        Me.utpPregnancyInformation.Controls.Add(Me.grpAlcoholIntake)
        Me.utpPregnancyInformation.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpPregnancyInformation.Name = "utpPregnancyInformation"
        Me.utpPregnancyInformation.Size = New System.Drawing.Size(728, 522)
        '
        'grpCigaretteUsage
        '
        Me.grpCigaretteUsage.BackColor = System.Drawing.Color.Transparent
        Me.grpCigaretteUsage.Controls.Add(Me.ucboHouseholdSmokingPregnancy)
        Me.grpCigaretteUsage.Controls.Add(Me.lblHouseholdSmokingPregnancy)
        Me.grpCigaretteUsage.Controls.Add(Me.umeCigarettesPerDayCurrent)
        Me.grpCigaretteUsage.Controls.Add(Me.umeCigsPerDay3MonthsPPreg)
        Me.grpCigaretteUsage.Controls.Add(Me.cboSmokingChange)
        Me.grpCigaretteUsage.Controls.Add(Me.lblCigsPerDayCurrent)
        Me.grpCigaretteUsage.Controls.Add(Me.lblSmokingChange)
        Me.grpCigaretteUsage.Controls.Add(Me.lblCigsPerDay3MonthsPPreg)
        Me.grpCigaretteUsage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCigaretteUsage.Location = New System.Drawing.Point(8, 327)
        Me.grpCigaretteUsage.Name = "grpCigaretteUsage"
        Me.grpCigaretteUsage.Size = New System.Drawing.Size(421, 118)
        Me.grpCigaretteUsage.TabIndex = 3
        Me.grpCigaretteUsage.TabStop = False
        Me.grpCigaretteUsage.Text = "Cigarette Usage"
        '
        'ucboHouseholdSmokingPregnancy
        '
        Appearance95b.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance95b.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboHouseholdSmokingPregnancy.Appearance = Appearance95b
        Me.ucboHouseholdSmokingPregnancy.AutoSize = False
        Me.ucboHouseholdSmokingPregnancy.CheckedListSettings.CheckStateMember = ""
        Me.ucboHouseholdSmokingPregnancy.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance91.ForeColor = System.Drawing.SystemColors.Highlight
        Appearance91.TextVAlignAsString = "Middle"
        Me.ucboHouseholdSmokingPregnancy.DisplayLayout.Override.HotTrackRowAppearance = Appearance91
        Me.ucboHouseholdSmokingPregnancy.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboHouseholdSmokingPregnancy.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboHouseholdSmokingPregnancy.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboHouseholdSmokingPregnancy.Location = New System.Drawing.Point(205, 90)
        Me.ucboHouseholdSmokingPregnancy.Name = "ucboHouseholdSmokingPregnancy"
        Me.ucboHouseholdSmokingPregnancy.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboHouseholdSmokingPregnancy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboHouseholdSmokingPregnancy.Size = New System.Drawing.Size(76, 21)
        Me.ucboHouseholdSmokingPregnancy.TabIndex = 24
        Me.ucboHouseholdSmokingPregnancy.Tag = "HouseholdSmokingPregnancy"
        '
        'lblHouseholdSmokingPregnancy
        '
        Me.lblHouseholdSmokingPregnancy.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblHouseholdSmokingPregnancy.Location = New System.Drawing.Point(96, 92)
        Me.lblHouseholdSmokingPregnancy.Name = "lblHouseholdSmokingPregnancy"
        Me.lblHouseholdSmokingPregnancy.Size = New System.Drawing.Size(106, 18)
        Me.lblHouseholdSmokingPregnancy.TabIndex = 25
        Me.lblHouseholdSmokingPregnancy.Text = "Household Smoking"
        '
        'umeCigarettesPerDayCurrent
        '
        Appearance92.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance92.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeCigarettesPerDayCurrent.Appearance = Appearance92
        Me.umeCigarettesPerDayCurrent.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeCigarettesPerDayCurrent.InputMask = "99"
        Me.umeCigarettesPerDayCurrent.Location = New System.Drawing.Point(204, 41)
        Me.umeCigarettesPerDayCurrent.Name = "umeCigarettesPerDayCurrent"
        Me.umeCigarettesPerDayCurrent.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeCigarettesPerDayCurrent.Size = New System.Drawing.Size(28, 20)
        Me.umeCigarettesPerDayCurrent.TabIndex = 2
        Me.umeCigarettesPerDayCurrent.Tag = "CurrentCigarettesPerDay"
        '
        'umeCigsPerDay3MonthsPPreg
        '
        Appearance93.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance93.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeCigsPerDay3MonthsPPreg.Appearance = Appearance93
        Me.umeCigsPerDay3MonthsPPreg.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeCigsPerDay3MonthsPPreg.InputMask = "99"
        Me.umeCigsPerDay3MonthsPPreg.Location = New System.Drawing.Point(204, 17)
        Me.umeCigsPerDay3MonthsPPreg.Name = "umeCigsPerDay3MonthsPPreg"
        Me.umeCigsPerDay3MonthsPPreg.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeCigsPerDay3MonthsPPreg.Size = New System.Drawing.Size(28, 20)
        Me.umeCigsPerDay3MonthsPPreg.TabIndex = 1
        Me.umeCigsPerDay3MonthsPPreg.Tag = "CigarrettesPerDay3Months"
        '
        'cboSmokingChange
        '
        Me.cboSmokingChange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmokingChange.Location = New System.Drawing.Point(204, 65)
        Me.cboSmokingChange.Name = "cboSmokingChange"
        Me.cboSmokingChange.Size = New System.Drawing.Size(192, 21)
        Me.cboSmokingChange.TabIndex = 3
        Me.cboSmokingChange.Tag = "SmokingChange"
        '
        'lblCigsPerDayCurrent
        '
        Appearance27.TextHAlignAsString = "Right"
        Appearance27.TextVAlignAsString = "Middle"
        Me.lblCigsPerDayCurrent.Appearance = Appearance27
        Me.lblCigsPerDayCurrent.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCigsPerDayCurrent.Location = New System.Drawing.Point(105, MaximumLbs)
        Me.lblCigsPerDayCurrent.Name = "lblCigsPerDayCurrent"
        Me.lblCigsPerDayCurrent.Size = New System.Drawing.Size(94, 23)
        Me.lblCigsPerDayCurrent.TabIndex = 2
        Me.lblCigsPerDayCurrent.Text = "Per Day - Current"
        '
        'lblSmokingChange
        '
        Appearance15.TextHAlignAsString = "Right"
        Appearance15.TextVAlignAsString = "Middle"
        Me.lblSmokingChange.Appearance = Appearance15
        Me.lblSmokingChange.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSmokingChange.Location = New System.Drawing.Point(108, 64)
        Me.lblSmokingChange.Name = "lblSmokingChange"
        Me.lblSmokingChange.Size = New System.Drawing.Size(91, 23)
        Me.lblSmokingChange.TabIndex = 4
        Me.lblSmokingChange.Text = "Smoking Change"
        '
        'lblCigsPerDay3MonthsPPreg
        '
        Appearance109.TextHAlignAsString = "Right"
        Appearance109.TextVAlignAsString = "Middle"
        Me.lblCigsPerDay3MonthsPPreg.Appearance = Appearance109
        Me.lblCigsPerDay3MonthsPPreg.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCigsPerDay3MonthsPPreg.Location = New System.Drawing.Point(1, 16)
        Me.lblCigsPerDay3MonthsPPreg.Name = "lblCigsPerDay3MonthsPPreg"
        Me.lblCigsPerDay3MonthsPPreg.Size = New System.Drawing.Size(198, 23)
        Me.lblCigsPerDay3MonthsPPreg.TabIndex = 0
        Me.lblCigsPerDay3MonthsPPreg.Text = "Per Day - 3 Months Prior to Pregnancy"
        '
        'grpMultivitaminConsumption
        '
        Me.grpMultivitaminConsumption.BackColor = System.Drawing.Color.Transparent
        Me.grpMultivitaminConsumption.Controls.Add(Me.cboMultivitaminDuringPreg)
        Me.grpMultivitaminConsumption.Controls.Add(Me.cboMultivitaminPriorToPreg)
        Me.grpMultivitaminConsumption.Controls.Add(Me.lblDuringPregnancy)
        Me.grpMultivitaminConsumption.Controls.Add(Me.lblMonthPriorToPregnancy)
        Me.grpMultivitaminConsumption.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMultivitaminConsumption.Location = New System.Drawing.Point(9, 273)
        Me.grpMultivitaminConsumption.Name = "grpMultivitaminConsumption"
        Me.grpMultivitaminConsumption.Size = New System.Drawing.Size(704, 52)
        Me.grpMultivitaminConsumption.TabIndex = 2
        Me.grpMultivitaminConsumption.TabStop = False
        Me.grpMultivitaminConsumption.Text = "Multivitamin Consumption"
        '
        'cboMultivitaminDuringPreg
        '
        Me.cboMultivitaminDuringPreg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMultivitaminDuringPreg.Location = New System.Drawing.Point(476, 19)
        Me.cboMultivitaminDuringPreg.Name = "cboMultivitaminDuringPreg"
        Me.cboMultivitaminDuringPreg.Size = New System.Drawing.Size(216, 21)
        Me.cboMultivitaminDuringPreg.TabIndex = 2
        Me.cboMultivitaminDuringPreg.Tag = "DuringPregnancy"
        '
        'cboMultivitaminPriorToPreg
        '
        Me.cboMultivitaminPriorToPreg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMultivitaminPriorToPreg.Location = New System.Drawing.Point(139, 19)
        Me.cboMultivitaminPriorToPreg.Name = "cboMultivitaminPriorToPreg"
        Me.cboMultivitaminPriorToPreg.Size = New System.Drawing.Size(216, 21)
        Me.cboMultivitaminPriorToPreg.TabIndex = 1
        Me.cboMultivitaminPriorToPreg.Tag = "MonthPriorToPregnancy"
        '
        'lblDuringPregnancy
        '
        Appearance88.TextHAlignAsString = "Right"
        Appearance88.TextVAlignAsString = "Middle"
        Me.lblDuringPregnancy.Appearance = Appearance88
        Me.lblDuringPregnancy.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDuringPregnancy.Location = New System.Drawing.Point(376, 18)
        Me.lblDuringPregnancy.Name = "lblDuringPregnancy"
        Me.lblDuringPregnancy.Size = New System.Drawing.Size(96, 23)
        Me.lblDuringPregnancy.TabIndex = 2
        Me.lblDuringPregnancy.Text = "During Pregnancy"
        '
        'lblMonthPriorToPregnancy
        '
        Appearance99.TextHAlignAsString = "Right"
        Appearance99.TextVAlignAsString = "Middle"
        Me.lblMonthPriorToPregnancy.Appearance = Appearance99
        Me.lblMonthPriorToPregnancy.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMonthPriorToPregnancy.Location = New System.Drawing.Point(2, 18)
        Me.lblMonthPriorToPregnancy.Name = "lblMonthPriorToPregnancy"
        Me.lblMonthPriorToPregnancy.Size = New System.Drawing.Size(132, 23)
        Me.lblMonthPriorToPregnancy.TabIndex = 0
        Me.lblMonthPriorToPregnancy.Text = "Month Prior to Pregnancy"
        '
        'grpCurrentPregnancyInformation
        '
        Me.grpCurrentPregnancyInformation.BackColor = System.Drawing.Color.Transparent
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.chkCurrentlyBFChildPregnancy)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.lblBFAmount)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.cboBFAmtDuringPreg)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.uccBFVerifiedDatePregnancy)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.lblDateBFVerified)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.chkCurrentlyBFInfantPregnancy)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.uccFoodPkg3VerifiedPregnancy)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.uccLMPStartDate)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.uccExpectedDeliveryDate)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.chkHasNotYetReceivedPrenatalCare)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.chkGestationalDiabetesP)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.chkHypertensionP)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.chkDiabetesMellitusP)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.lblFoodPkg3VerifiedPregnancy)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.chkRequiresFoodPkg3Pregnancy)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.lblBMIText)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.lblBMIValue)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.umePrePregnancyHeight)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.lblPrePregnancyHeight)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.umePrePregnancyWeight)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.umeDatePrenatalCareBegan)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.chkPlanedCSection)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.lblExpectedDelivery)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.lblDatePrenatalCareBegan)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.lblPrePregnancyWeight)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.lblAgeAtConceptionText)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.lblAgeAtConceptionValue)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.lblLMPStartDate)
        Me.grpCurrentPregnancyInformation.Controls.Add(Me.chkExpectingMultipleBirths)
        Me.grpCurrentPregnancyInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCurrentPregnancyInformation.Location = New System.Drawing.Point(9, 6)
        Me.grpCurrentPregnancyInformation.Name = "grpCurrentPregnancyInformation"
        Me.grpCurrentPregnancyInformation.Size = New System.Drawing.Size(704, 186)
        Me.grpCurrentPregnancyInformation.TabIndex = 0
        Me.grpCurrentPregnancyInformation.TabStop = False
        Me.grpCurrentPregnancyInformation.Text = "Current Pregnancy Information"
        '
        'chkCurrentlyBFChildPregnancy
        '
        Me.chkCurrentlyBFChildPregnancy.BackColor = System.Drawing.Color.Transparent
        Me.chkCurrentlyBFChildPregnancy.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkCurrentlyBFChildPregnancy.Location = New System.Drawing.Point(12, 160)
        Me.chkCurrentlyBFChildPregnancy.Name = "chkCurrentlyBFChildPregnancy"
        Me.chkCurrentlyBFChildPregnancy.Size = New System.Drawing.Size(234, 18)
        Me.chkCurrentlyBFChildPregnancy.TabIndex = 21
        Me.chkCurrentlyBFChildPregnancy.Text = "Currently Breastfeeding Child Over One"
        '
        'lblBFAmount
        '
        Appearance106.TextHAlignAsString = "Right"
        Appearance106.TextVAlignAsString = "Middle"
        Me.lblBFAmount.Appearance = Appearance106
        Me.lblBFAmount.Location = New System.Drawing.Point(233, 135)
        Me.lblBFAmount.Name = "lblBFAmount"
        Me.lblBFAmount.Size = New System.Drawing.Size(120, 23)
        Me.lblBFAmount.TabIndex = 26
        Me.lblBFAmount.Text = "Breastfeeding Amount"
        '
        'cboBFAmtDuringPreg
        '
        Me.cboBFAmtDuringPreg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBFAmtDuringPreg.Location = New System.Drawing.Point(355, 135)
        Me.cboBFAmtDuringPreg.Name = "cboBFAmtDuringPreg"
        Me.cboBFAmtDuringPreg.Size = New System.Drawing.Size(141, 21)
        Me.cboBFAmtDuringPreg.TabIndex = 23
        Me.cboBFAmtDuringPreg.Tag = "BFAmtDuringPreg"
        '
        'uccBFVerifiedDatePregnancy
        '
        Appearance96.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance96.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccBFVerifiedDatePregnancy.Appearance = Appearance96
        Me.uccBFVerifiedDatePregnancy.BackColor = System.Drawing.SystemColors.Window
        Me.uccBFVerifiedDatePregnancy.DateButtons.Add(DateButton23)
        Me.uccBFVerifiedDatePregnancy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccBFVerifiedDatePregnancy.Location = New System.Drawing.Point(335, 160)
        Me.uccBFVerifiedDatePregnancy.Name = "uccBFVerifiedDatePregnancy"
        Me.uccBFVerifiedDatePregnancy.NonAutoSizeHeight = 21
        Me.uccBFVerifiedDatePregnancy.NullDateLabel = ""
        Me.uccBFVerifiedDatePregnancy.Size = New System.Drawing.Size(88, 21)
        Me.uccBFVerifiedDatePregnancy.TabIndex = 27
        Me.uccBFVerifiedDatePregnancy.Tag = "BFVerifiedPregnancy"
        Me.uccBFVerifiedDatePregnancy.Value = ""
        '
        'lblDateBFVerified
        '
        Appearance100.TextHAlignAsString = "Right"
        Appearance100.TextVAlignAsString = "Middle"
        Me.lblDateBFVerified.Appearance = Appearance100
        Me.lblDateBFVerified.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDateBFVerified.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateBFVerified.Location = New System.Drawing.Point(243, 161)
        Me.lblDateBFVerified.Name = "lblDateBFVerified"
        Me.lblDateBFVerified.Size = New System.Drawing.Size(87, 18)
        Me.lblDateBFVerified.TabIndex = 22
        Me.lblDateBFVerified.Text = "Date BF Verified"
        '
        'chkCurrentlyBFInfantPregnancy
        '
        Me.chkCurrentlyBFInfantPregnancy.BackColor = System.Drawing.Color.Transparent
        Me.chkCurrentlyBFInfantPregnancy.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkCurrentlyBFInfantPregnancy.Location = New System.Drawing.Point(12, 136)
        Me.chkCurrentlyBFInfantPregnancy.Name = "chkCurrentlyBFInfantPregnancy"
        Me.chkCurrentlyBFInfantPregnancy.Size = New System.Drawing.Size(207, 18)
        Me.chkCurrentlyBFInfantPregnancy.TabIndex = 20
        Me.chkCurrentlyBFInfantPregnancy.Text = "Currently Breastfeeding Infant"
        '
        'uccFoodPkg3VerifiedPregnancy
        '
        Appearance108.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance108.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccFoodPkg3VerifiedPregnancy.Appearance = Appearance108
        Me.uccFoodPkg3VerifiedPregnancy.BackColor = System.Drawing.SystemColors.Window
    End Sub

End Class
