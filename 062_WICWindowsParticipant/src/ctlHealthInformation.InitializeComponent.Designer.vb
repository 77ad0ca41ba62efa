Imports Infragistics.Win.Misc
Imports WIC.Windows.Common
Imports WIC.Windows.Common.HaloSafe
Imports Infragistics.Win.UltraWinSchedule.CalendarCombo
Imports Infragistics.Win

Partial Public Class ctlHealthInformation
    Inherits WIC.Windows.Participant.ctlParticipantControlBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        '
        'components
        '
        Me.components = New System.ComponentModel.Container
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton44 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton45 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.utpPostpartumInformation = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.grpHistoryOfPP = New WIC.Windows.Common.GroupBox(Me.components)
        Me.chkLiveBirth18Months = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkHistoryOfPreeclampsiaPP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkHistoryOfGestationalDiabetesPP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.grpCigaretteUsagePP = New WIC.Windows.Common.GroupBox(Me.components)
        Me.ucboHouseholdSmokingPostpartum = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.lblHouseholdSmokingPostpartum = New Infragistics.Win.Misc.UltraLabel
        Me.umeCurrentCigarettesPerDayPP = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.cboSmokingChangePP = New System.Windows.Forms.ComboBox
        Me.lblCigarettesPerDayCurrentPP = New Infragistics.Win.Misc.UltraLabel
        Me.lblCigarrettesPerDay3MonthsPP = New Infragistics.Win.Misc.UltraLabel
        Me.lblSmokingChangePP = New Infragistics.Win.Misc.UltraLabel
        Me.grpPregnancyHistoryPP = New WIC.Windows.Common.GroupBox(Me.components)
        Me.chkMultiFetalGestationPP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkFetalOrNeonatalLossPP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkPrematureBirthPP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkLowBirthWeightPP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.grpAlcoholIntakePP = New WIC.Windows.Common.GroupBox(Me.components)
        Me.umeAlcDrinksPerWeekCurrentPP = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeAlcDrinksPerWeek3MonthsPP = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.lblAlcoholDrinksWeekCurrentPP = New Infragistics.Win.Misc.UltraLabel
        Me.lblAlcoholDrinksPerWeek3MonthsPP = New Infragistics.Win.Misc.UltraLabel
        Me.grpPostPartumInfo = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lblBMITextPP = New Infragistics.Win.Misc.UltraLabel
        Me.lblBMIValuePP = New Infragistics.Win.Misc.UltraLabel
        Me.uccFoodPkg3Verified = New WIC.Windows.Common.CalendarControl
        Me.uccLMPStartDatePostpartum = New WIC.Windows.Common.CalendarControl
        Me.uccHospitalDischargeDate = New WIC.Windows.Common.CalendarControl
        Me.uccActualDeliveryDate = New WIC.Windows.Common.CalendarControl
        Me.uccExpectedDeliveryPostpartum = New WIC.Windows.Common.CalendarControl
        Me.lblExpectedDeliveryPostpartum = New Infragistics.Win.Misc.UltraLabel
        Me.lblLMPStartDatePostpartum = New Infragistics.Win.Misc.UltraLabel
        Me.lblDatePrenatalCareBeganPP = New Infragistics.Win.Misc.UltraLabel
        Me.chkDidNotRecPrenatalCarePP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblFoodPkg3Verified = New Infragistics.Win.Misc.UltraLabel
        Me.chkHypertensionPP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkRequiresFoodPkg3 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkDiabetesMellitusPP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.umeDatePrenatalCareBeganPP = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.chkOnWicDuringPregnancy = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.umeWeightAtDelivery = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeWeightGained = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.chkCSectionDelivery = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.btnInfantsBornFromThisPregnancy = New System.Windows.Forms.Button
        Me.cboBirthingFacility = New System.Windows.Forms.ComboBox
        Me.lblWeightAtDelivery = New Infragistics.Win.Misc.UltraLabel
        Me.lblBirthingFacility = New Infragistics.Win.Misc.UltraLabel
        Me.lblWeightGained = New Infragistics.Win.Misc.UltraLabel
        Me.lblActualDeliveryDate = New Infragistics.Win.Misc.UltraLabel
        Me.lblHospitalDischargeDate = New Infragistics.Win.Misc.UltraLabel
        Me.utpPregnancyInformation = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.grpCigaretteUsage = New WIC.Windows.Common.GroupBox(Me.components)
        Me.ucboHouseholdSmokingPregnancy = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.lblHouseholdSmokingPregnancy = New Infragistics.Win.Misc.UltraLabel
        Me.umeCigarettesPerDayCurrent = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeCigsPerDay3MonthsPPreg = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.cboSmokingChange = New System.Windows.Forms.ComboBox
        Me.lblCigsPerDayCurrent = New Infragistics.Win.Misc.UltraLabel
        Me.lblSmokingChange = New Infragistics.Win.Misc.UltraLabel
        Me.lblCigsPerDay3MonthsPPreg = New Infragistics.Win.Misc.UltraLabel
        Me.grpMultivitaminConsumption = New WIC.Windows.Common.GroupBox(Me.components)
        Me.cboMultivitaminDuringPreg = New System.Windows.Forms.ComboBox
        Me.cboMultivitaminPriorToPreg = New System.Windows.Forms.ComboBox
        Me.lblDuringPregnancy = New Infragistics.Win.Misc.UltraLabel
        Me.lblMonthPriorToPregnancy = New Infragistics.Win.Misc.UltraLabel
        Me.grpCurrentPregnancyInformation = New WIC.Windows.Common.GroupBox(Me.components)
        Me.chkCurrentlyBFChildPregnancy = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblBFAmount = New Infragistics.Win.Misc.UltraLabel
        Me.cboBFAmtDuringPreg = New System.Windows.Forms.ComboBox
        Me.uccBFVerifiedDatePregnancy = New WIC.Windows.Common.CalendarControl
        Me.lblDateBFVerified = New Infragistics.Win.Misc.UltraLabel
        Me.chkCurrentlyBFInfantPregnancy = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.uccFoodPkg3VerifiedPregnancy = New WIC.Windows.Common.CalendarControl
        Me.uccLMPStartDate = New WIC.Windows.Common.CalendarControl
        Me.uccExpectedDeliveryDate = New WIC.Windows.Common.CalendarControl
        Me.chkHasNotYetReceivedPrenatalCare = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkGestationalDiabetesP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkHypertensionP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkDiabetesMellitusP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblFoodPkg3VerifiedPregnancy = New Infragistics.Win.Misc.UltraLabel
        Me.chkRequiresFoodPkg3Pregnancy = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblBMIText = New Infragistics.Win.Misc.UltraLabel
        Me.lblBMIValue = New Infragistics.Win.Misc.UltraLabel
        Me.umePrePregnancyHeight = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.lblPrePregnancyHeight = New Infragistics.Win.Misc.UltraLabel
        Me.umePrePregnancyWeight = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeDatePrenatalCareBegan = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.chkPlanedCSection = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblExpectedDelivery = New Infragistics.Win.Misc.UltraLabel
        Me.lblDatePrenatalCareBegan = New Infragistics.Win.Misc.UltraLabel
        Me.lblPrePregnancyWeight = New Infragistics.Win.Misc.UltraLabel
        Me.lblAgeAtConceptionText = New Infragistics.Win.Misc.UltraLabel
        Me.lblAgeAtConceptionValue = New Infragistics.Win.Misc.UltraLabel
        Me.lblLMPStartDate = New Infragistics.Win.Misc.UltraLabel
        Me.chkExpectingMultipleBirths = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.grpPreviousPregnancyInformation = New WIC.Windows.Common.GroupBox(Me.components)
        Me.chkLiveBirth18MonthsPreg = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.umeNumberOfWicPregnancies = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeLastPregnancyEnded = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeNumOfPrevPreg20OrMoreWeeks = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeNumberOfLiveBirths = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeNumberOfPregnancies = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.lblNumOfPrevPreg20OrMoreWeeks = New Infragistics.Win.Misc.UltraLabel
        Me.lblNumberOfWicPregnancies = New Infragistics.Win.Misc.UltraLabel
        Me.lblNumberOfPregnancies = New Infragistics.Win.Misc.UltraLabel
        Me.lblNumberOfLiveBirths = New Infragistics.Win.Misc.UltraLabel
        Me.lblLastPregnancyEnded = New Infragistics.Win.Misc.UltraLabel
        Me.grpPregnancyHistory = New WIC.Windows.Common.GroupBox(Me.components)
        Me.chkHistoryOfPreeclampsiaP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkHistoryOfGestationalDiabetesP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkFetalOrNeonatalLoss = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkPrematureBirth = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkLowBirthWeight = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.grpAlcoholIntake = New WIC.Windows.Common.GroupBox(Me.components)
        Me.umeAlcDrinksPerWeekCurrent = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeAlcDrinksPerWeek3Months = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.lblAlcoholDrinksPerWeekCurrent = New Infragistics.Win.Misc.UltraLabel
        Me.lblAlcoholDrinksPerWeek3Months = New Infragistics.Win.Misc.UltraLabel
        Me.pnlChild = New System.Windows.Forms.Panel
        Me.grpHealthInformation = New System.Windows.Forms.GroupBox
        Me.ucboHouseholdSmokingChild = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.ucboTVVideoViewing = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.lblHouseholdSmokingChild = New Infragistics.Win.Misc.UltraLabel
        Me.lblTVVideoViewing = New Infragistics.Win.Misc.UltraLabel
        Me.grpFeedingInfo = New WIC.Windows.Common.GroupBox(Me.components)
        Me.uccDateSolidsWereIntroduced = New WIC.Windows.Common.CalendarControl
        Me.uccDateSupplementalFeedingBegan = New WIC.Windows.Common.CalendarControl
        Me.uccBreastfeedEndDate = New WIC.Windows.Common.CalendarControl
        Me.uccBreastfeedStartDate = New WIC.Windows.Common.CalendarControl
        Me.uccDateBreastfeedingVerified = New WIC.Windows.Common.CalendarControl
        Me.uccFoodPkg3VerifiedChild = New WIC.Windows.Common.CalendarControl
        Me.chkBFBeyondOneYear = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblFoodPkg3VerifiedChild = New Infragistics.Win.Misc.UltraLabel
        Me.chkRequiresFoodPkg3Child = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblBreastfeedStartDate = New System.Windows.Forms.Label
        Me.lblDateSolidsWereIntroduced = New System.Windows.Forms.Label
        Me.lstBreastfeedReasonsStopped = New System.Windows.Forms.ListBox
        Me.grpEverBreastfed = New WIC.Windows.Common.GroupBox(Me.components)
        Me.radEverBreastFedUnknown = New System.Windows.Forms.RadioButton
        Me.radEverBreastFedNo = New System.Windows.Forms.RadioButton
        Me.radEverBreastFedYes = New System.Windows.Forms.RadioButton
        Me.cboBreastfeedamount = New System.Windows.Forms.ComboBox
        Me.chkBreastfeedingNow = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblDateSupplementalFeedingBegan = New System.Windows.Forms.Label
        Me.lblBreastfeedReasonsStopped = New System.Windows.Forms.Label
        Me.lblBreastfeedEndDate = New System.Windows.Forms.Label
        Me.lblBreastfeedAmount = New System.Windows.Forms.Label
        Me.lblDateBreastfeedingVerified = New System.Windows.Forms.Label
        Me.grpMotherInfo = New WIC.Windows.Common.GroupBox(Me.components)
        Me.uccMotherBirthDate = New WIC.Windows.Common.CalendarControl
        Me.chkMotherOnWic = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.grpWICInfo = New WIC.Windows.Common.GroupBox(Me.components)
        Me.btnLinkedParticipant = New System.Windows.Forms.Button
        Me.lblMotherNameValue = New Infragistics.Win.Misc.UltraLabel
        Me.lblMotherStateWicIdValue = New Infragistics.Win.Misc.UltraLabel
        Me.lblMotherStateWicIdText = New Infragistics.Win.Misc.UltraLabel
        Me.lblMotherName = New Infragistics.Win.Misc.UltraLabel
        Me.lblMotherBirthDate = New System.Windows.Forms.Label
        Me.grpBirthInfo = New WIC.Windows.Common.GroupBox(Me.components)
        Me.GroupBox1 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lblWeeksDaysGestation = New System.Windows.Forms.Label
        Me.umeGestationWeeks = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.lblGestationWeeks = New System.Windows.Forms.Label
        Me.chkUnknownBirthCriteria = New System.Windows.Forms.CheckBox
        Me.umeBirthHeight8ths = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeBirthHeightIn = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeBirthWeightOzs = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeBirthWeightLbs = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.lblBirthHeight8ths = New System.Windows.Forms.Label
        Me.lblBirthHeightIn = New System.Windows.Forms.Label
        Me.lblBirthWeightOzs = New System.Windows.Forms.Label
        Me.lblBirthWeightLbs = New System.Windows.Forms.Label
        Me.cboBirthFacility = New System.Windows.Forms.ComboBox
        Me.lblBirthFacility = New System.Windows.Forms.Label
        Me.lblBirthHeight = New System.Windows.Forms.Label
        Me.lblBirthWeight = New System.Windows.Forms.Label
        Me.grpMedicalCondition = New WIC.Windows.Common.GroupBox(Me.components)
        Me.chkHypertensionC = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkDiabetesMellitusC = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblPrenatalCheckUpMonthYear = New Infragistics.Win.Misc.UltraLabel
        Me.pnlWomen = New System.Windows.Forms.Panel
        Me.utabHealthInformation = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.utpPostpartumInformation.SuspendLayout()
        Me.grpHistoryOfPP.SuspendLayout()
        Me.grpCigaretteUsagePP.SuspendLayout()
        CType(Me.ucboHouseholdSmokingPostpartum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPregnancyHistoryPP.SuspendLayout()
        Me.grpAlcoholIntakePP.SuspendLayout()
        Me.grpPostPartumInfo.SuspendLayout()
        CType(Me.uccFoodPkg3Verified, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccLMPStartDatePostpartum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccHospitalDischargeDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccActualDeliveryDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccExpectedDeliveryPostpartum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utpPregnancyInformation.SuspendLayout()
        Me.grpCigaretteUsage.SuspendLayout()
        CType(Me.ucboHouseholdSmokingPregnancy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMultivitaminConsumption.SuspendLayout()
        Me.grpCurrentPregnancyInformation.SuspendLayout()
        CType(Me.uccBFVerifiedDatePregnancy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccFoodPkg3VerifiedPregnancy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccLMPStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccExpectedDeliveryDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPreviousPregnancyInformation.SuspendLayout()
        Me.grpPregnancyHistory.SuspendLayout()
        Me.grpAlcoholIntake.SuspendLayout()
        Me.pnlChild.SuspendLayout()
        Me.grpHealthInformation.SuspendLayout()
        CType(Me.ucboHouseholdSmokingChild, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboTVVideoViewing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFeedingInfo.SuspendLayout()
        CType(Me.uccDateSolidsWereIntroduced, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccDateSupplementalFeedingBegan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccBreastfeedEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccBreastfeedStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccDateBreastfeedingVerified, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccFoodPkg3VerifiedChild, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEverBreastfed.SuspendLayout()
        Me.grpMotherInfo.SuspendLayout()
        CType(Me.uccMotherBirthDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWICInfo.SuspendLayout()
        Me.grpBirthInfo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpMedicalCondition.SuspendLayout()
        Me.pnlWomen.SuspendLayout()
        CType(Me.utabHealthInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utabHealthInformation.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpPostpartumInformation
        '
        Me.utpPostpartumInformation.Controls.Add(Me.grpHistoryOfPP)
        Me.utpPostpartumInformation.Controls.Add(Me.grpCigaretteUsagePP)
        Me.utpPostpartumInformation.Controls.Add(Me.grpPregnancyHistoryPP)
        Me.utpPostpartumInformation.Controls.Add(Me.grpAlcoholIntakePP)
        Me.utpPostpartumInformation.Controls.Add(Me.grpPostPartumInfo)
        Me.utpPostpartumInformation.Location = New System.Drawing.Point(1, 1)
        Me.utpPostpartumInformation.Name = "utpPostpartumInformation"
        Me.utpPostpartumInformation.Size = New System.Drawing.Size(728, 522)
        '
        'grpHistoryOfPP
        '
        Me.grpHistoryOfPP.BackColor = System.Drawing.Color.Transparent
        Me.grpHistoryOfPP.Controls.Add(Me.chkLiveBirth18Months)
        Me.grpHistoryOfPP.Controls.Add(Me.chkHistoryOfPreeclampsiaPP)
        Me.grpHistoryOfPP.Controls.Add(Me.chkHistoryOfGestationalDiabetesPP)
        Me.grpHistoryOfPP.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHistoryOfPP.Location = New System.Drawing.Point(8, 409)
        Me.grpHistoryOfPP.Name = "grpHistoryOfPP"
        Me.grpHistoryOfPP.Size = New System.Drawing.Size(704, 53)
        Me.grpHistoryOfPP.TabIndex = 4
        Me.grpHistoryOfPP.TabStop = False
        Me.grpHistoryOfPP.Text = "Any History Of"
        '
        'chkLiveBirth18Months
        '
        Me.chkLiveBirth18Months.Enabled = True
        Me.chkLiveBirth18Months.BackColor = System.Drawing.Color.Transparent
        Me.chkLiveBirth18Months.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkLiveBirth18Months.Location = New System.Drawing.Point(290, 22)
        Me.chkLiveBirth18Months.Name = "chkLiveBirth18Months"
        Me.chkLiveBirth18Months.Size = New System.Drawing.Size(192, 20)
        Me.chkLiveBirth18Months.TabIndex = 27
        Me.chkLiveBirth18Months.Tag = "LiveBirthWithin18Months"
        Me.chkLiveBirth18Months.Text = "Live Birth within 18 Months"
        '
        'chkHistoryOfPreeclampsiaPP
        '
        Me.chkHistoryOfPreeclampsiaPP.BackColor = System.Drawing.Color.Transparent
        Me.chkHistoryOfPreeclampsiaPP.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkHistoryOfPreeclampsiaPP.Location = New System.Drawing.Point(175, 22)
        Me.chkHistoryOfPreeclampsiaPP.Name = "chkHistoryOfPreeclampsiaPP"
        Me.chkHistoryOfPreeclampsiaPP.Size = New System.Drawing.Size(140, 18)
        Me.chkHistoryOfPreeclampsiaPP.TabIndex = 3
        Me.chkHistoryOfPreeclampsiaPP.Text = "Preeclampsia"
        '
        'chkHistoryOfGestationalDiabetesPP
        '
        Me.chkHistoryOfGestationalDiabetesPP.BackColor = System.Drawing.Color.Transparent
        Me.chkHistoryOfGestationalDiabetesPP.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkHistoryOfGestationalDiabetesPP.Location = New System.Drawing.Point(16, 22)
        Me.chkHistoryOfGestationalDiabetesPP.Name = "chkHistoryOfGestationalDiabetesPP"
        Me.chkHistoryOfGestationalDiabetesPP.Size = New System.Drawing.Size(140, 18)
        Me.chkHistoryOfGestationalDiabetesPP.TabIndex = 2
        Me.chkHistoryOfGestationalDiabetesPP.Text = "Gestational Diabetes"
        '
        'grpCigaretteUsagePP
        '
        Me.grpCigaretteUsagePP.BackColor = System.Drawing.Color.Transparent
        Me.grpCigaretteUsagePP.Controls.Add(Me.ucboHouseholdSmokingPostpartum)
        Me.grpCigaretteUsagePP.Controls.Add(Me.lblHouseholdSmokingPostpartum)
        Me.grpCigaretteUsagePP.Controls.Add(Me.umeCurrentCigarettesPerDayPP)
        Me.grpCigaretteUsagePP.Controls.Add(Me.umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP)
        Me.grpCigaretteUsagePP.Controls.Add(Me.cboSmokingChangePP)
        Me.grpCigaretteUsagePP.Controls.Add(Me.lblCigarettesPerDayCurrentPP)
        Me.grpCigaretteUsagePP.Controls.Add(Me.lblCigarrettesPerDay3MonthsPP)
        Me.grpCigaretteUsagePP.Controls.Add(Me.lblSmokingChangePP)
        Me.grpCigaretteUsagePP.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCigaretteUsagePP.Location = New System.Drawing.Point(8, 221)
        Me.grpCigaretteUsagePP.Name = "grpCigaretteUsagePP"
        Me.grpCigaretteUsagePP.Size = New System.Drawing.Size(412, 120)
        Me.grpCigaretteUsagePP.TabIndex = 1
        Me.grpCigaretteUsagePP.TabStop = False
        Me.grpCigaretteUsagePP.Text = "Cigarette Usage"
        '
        'ucboHouseholdSmokingPostpartum
        '
        Appearance34.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance34.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboHouseholdSmokingPostpartum.Appearance = Appearance34
        Me.ucboHouseholdSmokingPostpartum.AutoSize = False
        Me.ucboHouseholdSmokingPostpartum.CheckedListSettings.CheckStateMember = ""
        Me.ucboHouseholdSmokingPostpartum.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance46.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance46.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboHouseholdSmokingPostpartum.DisplayLayout.Override.HotTrackRowAppearance = Appearance46
        Me.ucboHouseholdSmokingPostpartum.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.ucboHouseholdSmokingPostpartum.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboHouseholdSmokingPostpartum.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboHouseholdSmokingPostpartum.Location = New System.Drawing.Point(203, 91)
        Me.ucboHouseholdSmokingPostpartum.Name = "ucboHouseholdSmokingPostpartum"
        Me.ucboHouseholdSmokingPostpartum.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboHouseholdSmokingPostpartum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboHouseholdSmokingPostpartum.Size = New System.Drawing.Size(76, 21)
        Me.ucboHouseholdSmokingPostpartum.TabIndex = 26
        Me.ucboHouseholdSmokingPostpartum.Tag = "HouseholdSmokingPostpartum"
        '
        'lblHouseholdSmokingPostpartum
        '
        Me.lblHouseholdSmokingPostpartum.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblHouseholdSmokingPostpartum.Location = New System.Drawing.Point(94, 93)
        Me.lblHouseholdSmokingPostpartum.Name = "lblHouseholdSmokingPostpartum"
        Me.lblHouseholdSmokingPostpartum.Size = New System.Drawing.Size(106, 18)
        Me.lblHouseholdSmokingPostpartum.TabIndex = 27
        Me.lblHouseholdSmokingPostpartum.Text = "Household Smoking"
        '
        'umeCurrentCigarettesPerDayPP
        '
        Appearance30.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance30.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeCurrentCigarettesPerDayPP.Appearance = Appearance30
        Me.umeCurrentCigarettesPerDayPP.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Number
        Me.umeCurrentCigarettesPerDayPP.InputMask = "99"
        Me.umeCurrentCigarettesPerDayPP.Location = New System.Drawing.Point(203, MaximumLbs)
        Me.umeCurrentCigarettesPerDayPP.Name = "umeCurrentCigarettesPerDayPP"
        Me.umeCurrentCigarettesPerDayPP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeCurrentCigarettesPerDayPP.Size = New System.Drawing.Size(28, 20)
        Me.umeCurrentCigarettesPerDayPP.TabIndex = 2
        Me.umeCurrentCigarettesPerDayPP.Tag = "CurrentCigarettesPerDayPP"
        '
        'umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP
        '
        Appearance32.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance32.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Appearance = Appearance32
        Me.umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Number
        Me.umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.InputMask = "99"
        Me.umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Location = New System.Drawing.Point(203, 16)
        Me.umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Name = "umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP"
        Me.umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Size = New System.Drawing.Size(28, 20)
        Me.umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.TabIndex = 1
        Me.umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Tag = "CigarrettesPerDay3MonthsPP"
        '
        'cboSmokingChangePP
        '
        Me.cboSmokingChangePP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmokingChangePP.Location = New System.Drawing.Point(203, 64)
        Me.cboSmokingChangePP.Name = "cboSmokingChangePP"
        Me.cboSmokingChangePP.Size = New System.Drawing.Size(200, 21)
        Me.cboSmokingChangePP.TabIndex = 3
        '
        'lblCigarettesPerDayCurrentPP
        '
        Appearance36.TextHAlignAsString = "Right"
        Appearance36.TextVAlignAsString = "Middle"
        Me.lblCigarettesPerDayCurrentPP.Appearance = Appearance36
        Me.lblCigarettesPerDayCurrentPP.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCigarettesPerDayCurrentPP.Location = New System.Drawing.Point(1, 41)
        Me.lblCigarettesPerDayCurrentPP.Name = "lblCigarettesPerDayCurrentPP"
        Me.lblCigarettesPerDayCurrentPP.Size = New System.Drawing.Size(197, 18)
        Me.lblCigarettesPerDayCurrentPP.TabIndex = 2
        Me.lblCigarettesPerDayCurrentPP.Text = "Per Day - Current"
        '
        'lblCigarrettesPerDay3MonthsPP
        '
        Appearance35.TextHAlignAsString = "Right"
        Appearance35.TextVAlignAsString = "Middle"
        Me.lblCigarrettesPerDay3MonthsPP.Appearance = Appearance35
        Me.lblCigarrettesPerDay3MonthsPP.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCigarrettesPerDay3MonthsPP.Location = New System.Drawing.Point(1, 17)
        Me.lblCigarrettesPerDay3MonthsPP.Name = "lblCigarrettesPerDay3MonthsPP"
        Me.lblCigarrettesPerDay3MonthsPP.Size = New System.Drawing.Size(197, 18)
        Me.lblCigarrettesPerDay3MonthsPP.TabIndex = 0
        Me.lblCigarrettesPerDay3MonthsPP.Text = "Per Day - Last 3 Months of Pregnancy"
        '
        'lblSmokingChangePP
        '
        Appearance37.TextHAlignAsString = "Right"
        Appearance37.TextVAlignAsString = "Middle"
        Me.lblSmokingChangePP.Appearance = Appearance37
        Me.lblSmokingChangePP.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSmokingChangePP.Location = New System.Drawing.Point(1, 65)
        Me.lblSmokingChangePP.Name = "lblSmokingChangePP"
        Me.lblSmokingChangePP.Size = New System.Drawing.Size(197, 18)
        Me.lblSmokingChangePP.TabIndex = 4
        Me.lblSmokingChangePP.Text = "Smoking Change"
        '
        'grpPregnancyHistoryPP
        '
        Me.grpPregnancyHistoryPP.BackColor = System.Drawing.Color.Transparent
        Me.grpPregnancyHistoryPP.Controls.Add(Me.chkMultiFetalGestationPP)
        Me.grpPregnancyHistoryPP.Controls.Add(Me.chkFetalOrNeonatalLossPP)
        Me.grpPregnancyHistoryPP.Controls.Add(Me.chkPrematureBirthPP)
        Me.grpPregnancyHistoryPP.Controls.Add(Me.chkLowBirthWeightPP)
        Me.grpPregnancyHistoryPP.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPregnancyHistoryPP.Location = New System.Drawing.Point(8, 344)
        Me.grpPregnancyHistoryPP.Name = "grpPregnancyHistoryPP"
        Me.grpPregnancyHistoryPP.Size = New System.Drawing.Size(704, 62)
        Me.grpPregnancyHistoryPP.TabIndex = 3
        Me.grpPregnancyHistoryPP.TabStop = False
        Me.grpPregnancyHistoryPP.Text = "Most Recent Pregnancy History"
        '
        'chkMultiFetalGestationPP
        '
        Me.chkMultiFetalGestationPP.BackColor = System.Drawing.Color.Transparent
        Me.chkMultiFetalGestationPP.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkMultiFetalGestationPP.Location = New System.Drawing.Point(16, MaximumLbs)
        Me.chkMultiFetalGestationPP.Name = "chkMultiFetalGestationPP"
        Me.chkMultiFetalGestationPP.Size = New System.Drawing.Size(122, 18)
        Me.chkMultiFetalGestationPP.TabIndex = 2
        Me.chkMultiFetalGestationPP.Text = "Multi-fetal Gestation"
        '
        'chkFetalOrNeonatalLossPP
        '
        Me.chkFetalOrNeonatalLossPP.BackColor = System.Drawing.Color.Transparent
        Me.chkFetalOrNeonatalLossPP.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkFetalOrNeonatalLossPP.Location = New System.Drawing.Point(175, MaximumLbs)
        Me.chkFetalOrNeonatalLossPP.Name = "chkFetalOrNeonatalLossPP"
        Me.chkFetalOrNeonatalLossPP.Size = New System.Drawing.Size(328, 18)
        Me.chkFetalOrNeonatalLossPP.TabIndex = 4
        Me.chkFetalOrNeonatalLossPP.Text = "Fetal or Neonatal Loss or Spontaneous Abortion"
        '
        'chkPrematureBirthPP
        '
        Appearance1.TextVAlignAsString = "Middle"
        Me.chkPrematureBirthPP.Appearance = Appearance1
        Me.chkPrematureBirthPP.BackColor = System.Drawing.Color.Transparent
        Me.chkPrematureBirthPP.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPrematureBirthPP.Location = New System.Drawing.Point(175, 16)
        Me.chkPrematureBirthPP.Name = "chkPrematureBirthPP"
        Me.chkPrematureBirthPP.Size = New System.Drawing.Size(106, 18)
        Me.chkPrematureBirthPP.TabIndex = 3
        Me.chkPrematureBirthPP.Text = "Premature Birth"
        '
        'chkLowBirthWeightPP
        '
        Me.chkLowBirthWeightPP.BackColor = System.Drawing.Color.Transparent
        Me.chkLowBirthWeightPP.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkLowBirthWeightPP.Location = New System.Drawing.Point(16, 16)
        Me.chkLowBirthWeightPP.Name = "chkLowBirthWeightPP"
        Me.chkLowBirthWeightPP.Size = New System.Drawing.Size(122, 18)
        Me.chkLowBirthWeightPP.TabIndex = 1
        Me.chkLowBirthWeightPP.Text = "Low Birth Weight"
        '
        'grpAlcoholIntakePP
        '
        Me.grpAlcoholIntakePP.BackColor = System.Drawing.Color.Transparent
        Me.grpAlcoholIntakePP.Controls.Add(Me.umeAlcDrinksPerWeekCurrentPP)
        Me.grpAlcoholIntakePP.Controls.Add(Me.umeAlcDrinksPerWeek3MonthsPP)
        Me.grpAlcoholIntakePP.Controls.Add(Me.lblAlcoholDrinksWeekCurrentPP)
        Me.grpAlcoholIntakePP.Controls.Add(Me.lblAlcoholDrinksPerWeek3MonthsPP)
        Me.grpAlcoholIntakePP.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAlcoholIntakePP.Location = New System.Drawing.Point(428, 221)
        Me.grpAlcoholIntakePP.Name = "grpAlcoholIntakePP"
        Me.grpAlcoholIntakePP.Size = New System.Drawing.Size(284, 120)
        Me.grpAlcoholIntakePP.TabIndex = 2
        Me.grpAlcoholIntakePP.TabStop = False
        Me.grpAlcoholIntakePP.Text = "Alcohol Intake"
        '
        'umeAlcDrinksPerWeekCurrentPP
        '
        Appearance6.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance6.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeAlcDrinksPerWeekCurrentPP.Appearance = Appearance6
        Me.umeAlcDrinksPerWeekCurrentPP.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Number
        Me.umeAlcDrinksPerWeekCurrentPP.InputMask = "99"
        Me.umeAlcDrinksPerWeekCurrentPP.Location = New System.Drawing.Point(237, MaximumLbs)
        Me.umeAlcDrinksPerWeekCurrentPP.Name = "umeAlcDrinksPerWeekCurrentPP"
        Me.umeAlcDrinksPerWeekCurrentPP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeAlcDrinksPerWeekCurrentPP.Size = New System.Drawing.Size(28, 20)
        Me.umeAlcDrinksPerWeekCurrentPP.TabIndex = 2
        Me.umeAlcDrinksPerWeekCurrentPP.Tag = "AlcoholDrinksWeekCurrentPP"
        '
        'umeAlcDrinksPerWeek3MonthsPP
        '
        Appearance21.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance21.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeAlcDrinksPerWeek3MonthsPP.Appearance = Appearance21
        Me.umeAlcDrinksPerWeek3MonthsPP.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Number
        Me.umeAlcDrinksPerWeek3MonthsPP.InputMask = "99"
        Me.umeAlcDrinksPerWeek3MonthsPP.Location = New System.Drawing.Point(237, 16)
        Me.umeAlcDrinksPerWeek3MonthsPP.Name = "umeAlcDrinksPerWeek3MonthsPP"
        Me.umeAlcDrinksPerWeek3MonthsPP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeAlcDrinksPerWeek3MonthsPP.Size = New System.Drawing.Size(28, 20)
        Me.umeAlcDrinksPerWeek3MonthsPP.TabIndex = 1
        Me.umeAlcDrinksPerWeek3MonthsPP.Tag = "AlcoholDrinksPerWeekPP"
        '
        'lblAlcoholDrinksWeekCurrentPP
        '
        Appearance26.TextHAlignAsString = "Right"
        Appearance26.TextVAlignAsString = "Middle"
        Me.lblAlcoholDrinksWeekCurrentPP.Appearance = Appearance26
        Me.lblAlcoholDrinksWeekCurrentPP.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAlcoholDrinksWeekCurrentPP.Location = New System.Drawing.Point(13, 41)
        Me.lblAlcoholDrinksWeekCurrentPP.Name = "lblAlcoholDrinksWeekCurrentPP"
        Me.lblAlcoholDrinksWeekCurrentPP.Size = New System.Drawing.Size(219, 18)
        Me.lblAlcoholDrinksWeekCurrentPP.TabIndex = 2
        Me.lblAlcoholDrinksWeekCurrentPP.Text = "Drinks/Week Current"
        '
        'lblAlcoholDrinksPerWeek3MonthsPP
        '
        Appearance4.TextHAlignAsString = "Right"
        Appearance4.TextVAlignAsString = "Middle"
        Me.lblAlcoholDrinksPerWeek3MonthsPP.Appearance = Appearance4
        Me.lblAlcoholDrinksPerWeek3MonthsPP.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAlcoholDrinksPerWeek3MonthsPP.Location = New System.Drawing.Point(13, 17)
        Me.lblAlcoholDrinksPerWeek3MonthsPP.Name = "lblAlcoholDrinksPerWeek3MonthsPP"
        Me.lblAlcoholDrinksPerWeek3MonthsPP.Size = New System.Drawing.Size(219, 18)
        Me.lblAlcoholDrinksPerWeek3MonthsPP.TabIndex = 0
        Me.lblAlcoholDrinksPerWeek3MonthsPP.Text = "Drinks/Week - Last 3 Months of Pregnancy"
        '
        'grpPostPartumInfo
        '
        Me.grpPostPartumInfo.BackColor = System.Drawing.Color.Transparent
        Me.grpPostPartumInfo.Controls.Add(Me.lblBMITextPP)
        Me.grpPostPartumInfo.Controls.Add(Me.lblBMIValuePP)
        Me.grpPostPartumInfo.Controls.Add(Me.uccFoodPkg3Verified)
        Me.grpPostPartumInfo.Controls.Add(Me.uccLMPStartDatePostpartum)
        Me.grpPostPartumInfo.Controls.Add(Me.uccHospitalDischargeDate)
        Me.grpPostPartumInfo.Controls.Add(Me.uccActualDeliveryDate)
        Me.grpPostPartumInfo.Controls.Add(Me.uccExpectedDeliveryPostpartum)
        Me.grpPostPartumInfo.Controls.Add(Me.lblExpectedDeliveryPostpartum)
        Me.grpPostPartumInfo.Controls.Add(Me.lblLMPStartDatePostpartum)
        Me.grpPostPartumInfo.Controls.Add(Me.lblDatePrenatalCareBeganPP)
        Me.grpPostPartumInfo.Controls.Add(Me.chkDidNotRecPrenatalCarePP)
        Me.grpPostPartumInfo.Controls.Add(Me.lblFoodPkg3Verified)
        Me.grpPostPartumInfo.Controls.Add(Me.chkHypertensionPP)
        Me.grpPostPartumInfo.Controls.Add(Me.chkRequiresFoodPkg3)
        Me.grpPostPartumInfo.Controls.Add(Me.chkDiabetesMellitusPP)
        Me.grpPostPartumInfo.Controls.Add(Me.umeDatePrenatalCareBeganPP)
        Me.grpPostPartumInfo.Controls.Add(Me.chkOnWicDuringPregnancy)
        Me.grpPostPartumInfo.Controls.Add(Me.umeWeightAtDelivery)
        Me.grpPostPartumInfo.Controls.Add(Me.umeWeightGained)
        Me.grpPostPartumInfo.Controls.Add(Me.chkCSectionDelivery)
        Me.grpPostPartumInfo.Controls.Add(Me.btnInfantsBornFromThisPregnancy)
        Me.grpPostPartumInfo.Controls.Add(Me.cboBirthingFacility)
        Me.grpPostPartumInfo.Controls.Add(Me.lblWeightAtDelivery)
        Me.grpPostPartumInfo.Controls.Add(Me.lblBirthingFacility)
        Me.grpPostPartumInfo.Controls.Add(Me.lblWeightGained)
        Me.grpPostPartumInfo.Controls.Add(Me.lblActualDeliveryDate)
        Me.grpPostPartumInfo.Controls.Add(Me.lblHospitalDischargeDate)
        Me.grpPostPartumInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPostPartumInfo.Location = New System.Drawing.Point(9, 8)
        Me.grpPostPartumInfo.Name = "grpPostPartumInfo"
        Me.grpPostPartumInfo.Size = New System.Drawing.Size(704, 210)
        Me.grpPostPartumInfo.TabIndex = 0
        Me.grpPostPartumInfo.TabStop = False
        Me.grpPostPartumInfo.Text = "Postpartum Information"
        '
        'lblBMITextPP
        '
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.lblBMITextPP.Appearance = Appearance2
        Me.lblBMITextPP.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBMITextPP.Location = New System.Drawing.Point(294, 72)
        Me.lblBMITextPP.Name = "lblBMITextPP"
        Me.lblBMITextPP.Size = New System.Drawing.Size(120, 23)
        Me.lblBMITextPP.TabIndex = 26
        Me.lblBMITextPP.Text = "Pre-pregnancy BMI"
        '
        'lblBMIValuePP
        '
        Appearance3.ForeColor = System.Drawing.SystemColors.Highlight
        Appearance3.TextVAlignAsString = "Middle"
        Me.lblBMIValuePP.Appearance = Appearance3
        Me.lblBMIValuePP.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBMIValuePP.Location = New System.Drawing.Point(419, 72)
        Me.lblBMIValuePP.Name = "lblBMIValuePP"
        Me.lblBMIValuePP.Size = New System.Drawing.Size(50, 22)
        Me.lblBMIValuePP.TabIndex = 25
        '
        'uccFoodPkg3Verified
        '
        Appearance39.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance39.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccFoodPkg3Verified.Appearance = Appearance39
        Me.uccFoodPkg3Verified.BackColor = System.Drawing.SystemColors.Window
        Me.uccFoodPkg3Verified.DateButtons.Add(DateButton44)
        Me.uccFoodPkg3Verified.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccFoodPkg3Verified.Location = New System.Drawing.Point(419, 152)
        Me.uccFoodPkg3Verified.MonthScrollChange = 1
        Me.uccFoodPkg3Verified.Name = "uccFoodPkg3Verified"
        Me.uccFoodPkg3Verified.NonAutoSizeHeight = 21
        Me.uccFoodPkg3Verified.NullDateLabel = ""
        Me.uccFoodPkg3Verified.Size = New System.Drawing.Size(88, 21)
        Me.uccFoodPkg3Verified.TabIndex = 130
        Me.uccFoodPkg3Verified.Tag = "DateVerified"
        Me.uccFoodPkg3Verified.Value = ""
        Me.uccFoodPkg3Verified.YearScrollChange = 1
        '
        'uccLMPStartDatePostpartum
        '
        Appearance38.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance38.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccLMPStartDatePostpartum.Appearance = Appearance38
        Me.uccLMPStartDatePostpartum.BackColor = System.Drawing.SystemColors.Window
        Me.uccLMPStartDatePostpartum.DateButtons.Add(DateButton45)
        Me.uccLMPStartDatePostpartum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccLMPStartDatePostpartum.Location = New System.Drawing.Point(142, 49)
        Me.uccLMPStartDatePostpartum.MonthScrollChange = 1
        Me.uccLMPStartDatePostpartum.Name = "uccLMPStartDatePostpartum"
        Me.uccLMPStartDatePostpartum.NonAutoSizeHeight = 21
        Me.uccLMPStartDatePostpartum.NullDateLabel = ""
        Me.uccLMPStartDatePostpartum.Size = New System.Drawing.Size(88, 21)
        Me.uccLMPStartDatePostpartum.TabIndex = 20
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
