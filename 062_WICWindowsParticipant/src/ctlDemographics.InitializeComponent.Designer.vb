Imports Wic.Windows.Common
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolTip
Imports Wic.Windows.Common.HaloSafe
Partial Public Class ctlDemographics
    Inherits ctlParticipantControlBase


    'NOTE: do not modify with code editor
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance238 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance_ucboReasonNotPresent As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance237 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance_ucboResidencyProof As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance_ucboIDProof As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance_ucboGender As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance_lblMedicaidID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance135 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.utpSubDemographics = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.uccDateOfBirth = New WIC.Windows.Common.CalendarControl
        Me.btnInitialContact = New System.Windows.Forms.Button
        Me.ucboReasonNotPresent = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.ucboResidencyProof = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.ucboIDProof = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.ucboGender = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.txtMedicaidID = New System.Windows.Forms.TextBox
        Me.lblMedicaidID = New Infragistics.Win.Misc.UltraLabel
        Me.btnAddressHistory = New System.Windows.Forms.Button
        Me.umeTelephone2 = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeTelephone1 = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeSocialSecurityNumber = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeResidenceZip = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeResidenceState = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.lblEmail = New Infragistics.Win.Misc.UltraLabel
        Me.lblIDProof = New Infragistics.Win.Misc.UltraLabel
        Me.lblResidencyProof = New Infragistics.Win.Misc.UltraLabel
        Me.grpPhysicallyPresent = New WIC.Windows.Common.GroupBox(Me.components)
        Me.radNo = New System.Windows.Forms.RadioButton
        Me.radYes = New System.Windows.Forms.RadioButton
        Me.txtEmail = New WIC.Windows.Common.MaskableTextBox
        Me.lblState = New Infragistics.Win.Misc.UltraLabel
        Me.grpAnnualIncome = New WIC.Windows.Common.GroupBox(Me.components)
        Me.btnIncomeCalculator = New Infragistics.Win.Misc.UltraButton
        Me.lblAnnualIncomeValue = New Infragistics.Win.Misc.UltraLabel
        Me.chkHomeless = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.btnRaceEthnicity = New System.Windows.Forms.Button
        Me.lblSocialSecurityNumber = New Infragistics.Win.Misc.UltraLabel
        Me.chkLivingWithFosterParents = New System.Windows.Forms.CheckBox
        Me.lblGender = New Infragistics.Win.Misc.UltraLabel
        Me.btnCopyDemographics = New System.Windows.Forms.Button
        Me.txtComment2 = New System.Windows.Forms.TextBox
        Me.cboClinicAssigned = New System.Windows.Forms.ComboBox
        Me.lblTelephone1 = New Infragistics.Win.Misc.UltraLabel
        Me.cboResource = New System.Windows.Forms.ComboBox
        Me.txtComment1 = New System.Windows.Forms.TextBox
        Me.lblResource = New Infragistics.Win.Misc.UltraLabel
        Me.lblClinicAssigned = New Infragistics.Win.Misc.UltraLabel
        Me.lblComment2 = New Infragistics.Win.Misc.UltraLabel
        Me.lblComment1 = New Infragistics.Win.Misc.UltraLabel
        Me.lblTelephone2 = New Infragistics.Win.Misc.UltraLabel
        Me.grpMailAddr = New WIC.Windows.Common.GroupBox(Me.components)
        Me.umeMailState = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeMailZip = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.lblMailZip = New Infragistics.Win.Misc.UltraLabel
        Me.lblMailState = New Infragistics.Win.Misc.UltraLabel
        Me.txtMailCity = New System.Windows.Forms.TextBox
        Me.lblMailCity = New Infragistics.Win.Misc.UltraLabel
        Me.txtMailAddress = New System.Windows.Forms.TextBox
        Me.lblMailAddr = New Infragistics.Win.Misc.UltraLabel
        Me.btnSameAsResidence = New System.Windows.Forms.Button
        Me.cboResidenceCity = New System.Windows.Forms.ComboBox
        Me.cboResidenceCounty = New System.Windows.Forms.ComboBox
        Me.lblCounty = New Infragistics.Win.Misc.UltraLabel
        Me.lblResidenceZip = New Infragistics.Win.Misc.UltraLabel
        Me.lblCity = New Infragistics.Win.Misc.UltraLabel
        Me.txtResidenceAddress = New System.Windows.Forms.TextBox
        Me.txtMI = New System.Windows.Forms.TextBox
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.lblDateOfBirth = New Infragistics.Win.Misc.UltraLabel
        Me.lblMI = New Infragistics.Win.Misc.UltraLabel
        Me.lblFirstName = New Infragistics.Win.Misc.UltraLabel
        Me.lblLastName = New Infragistics.Win.Misc.UltraLabel
        Me.lblResidenceAddr = New Infragistics.Win.Misc.UltraLabel
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.grpHomeless = New WIC.Windows.Common.GroupBox(Me.components)
        Me.uccDateVerify = New WIC.Windows.Common.CalendarControl
        Me.cboFixedNighttimeLocation = New System.Windows.Forms.ComboBox
        Me.lblDateHomelessnessVerified = New Infragistics.Win.Misc.UltraLabel
        Me.lblFixedNighttimeLocation = New Infragistics.Win.Misc.UltraLabel
        Me.cboWICStatus = New System.Windows.Forms.ComboBox
        Me.lblWicStatus = New Infragistics.Win.Misc.UltraLabel
        Me.chkMigrant = New System.Windows.Forms.CheckBox
        Me.grpMother = New WIC.Windows.Common.GroupBox(Me.components)
        Me.txtMotherMI = New System.Windows.Forms.TextBox
        Me.txtMaidenFirst = New System.Windows.Forms.TextBox
        Me.lblMotherMI = New Infragistics.Win.Misc.UltraLabel
        Me.lblMotherFirst = New Infragistics.Win.Misc.UltraLabel
        Me.lblMotherLast = New Infragistics.Win.Misc.UltraLabel
        Me.txtMaidenLast = New System.Windows.Forms.TextBox
        Me.lblReasonNotPresent = New Infragistics.Win.Misc.UltraLabel
        Me.utpAdditionalInfo1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnViewDupe = New System.Windows.Forms.Button
        Me.dgDupes = New System.Windows.Forms.DataGridView
        Me.cStateWicID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cUser = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cDateModified = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cStart = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ucboMedicalProvider = New System.Windows.Forms.ComboBox
        Me.ulblMedicalProvider = New Infragistics.Win.Misc.UltraLabel
        Me.ucboMedicalClinic = New System.Windows.Forms.ComboBox
        Me.UlblMedicalClinic = New Infragistics.Win.Misc.UltraLabel
        Me.ucboMedicalHomeType = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.ucboInsuranceType = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.ucboDisability = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.ucboHowHeardWic = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.cboMedicalHome = New System.Windows.Forms.ComboBox
        Me.lstHardship = New System.Windows.Forms.ListBox
        Me.lblMedicalHome = New Infragistics.Win.Misc.UltraLabel
        Me.lblTypeOfMedicalHome = New Infragistics.Win.Misc.UltraLabel
        Me.lblInsuranceType = New Infragistics.Win.Misc.UltraLabel
        Me.lblDisablility = New Infragistics.Win.Misc.UltraLabel
        Me.lblHardship = New Infragistics.Win.Misc.UltraLabel
        Me.lblHowHeardWIC = New Infragistics.Win.Misc.UltraLabel
        Me.grpStateUseQuestions = New WIC.Windows.Common.GroupBox(Me.components)
        Me.cboStateUseAnswer6 = New System.Windows.Forms.ComboBox
        Me.lblStateUseQuestion6 = New System.Windows.Forms.Label
        Me.cboStateUseAnswer5 = New System.Windows.Forms.ComboBox
        Me.lblStateUseQuestion5 = New System.Windows.Forms.Label
        Me.cboStateUseAnswer4 = New System.Windows.Forms.ComboBox
        Me.lblStateUseQuestion4 = New System.Windows.Forms.Label
        Me.cboStateUseAnswer3 = New System.Windows.Forms.ComboBox
        Me.lblStateUseQuestion3 = New System.Windows.Forms.Label
        Me.cboStateUseAnswer2 = New System.Windows.Forms.ComboBox
        Me.lblStateUseQuestion2 = New System.Windows.Forms.Label
        Me.cboStateUseAnswer1 = New System.Windows.Forms.ComboBox
        Me.lblStateUseQuestion1 = New System.Windows.Forms.Label
        Me.grpLocalQuestions = New WIC.Windows.Common.GroupBox(Me.components)
        Me.cboLocalUseAnswer4 = New System.Windows.Forms.ComboBox
        Me.cboLocalUseAnswer2 = New System.Windows.Forms.ComboBox
        Me.cboLocalUseAnswer1 = New System.Windows.Forms.ComboBox
        Me.cboLocalUseAnswer6 = New System.Windows.Forms.ComboBox
        Me.cboLocalUseAnswer5 = New System.Windows.Forms.ComboBox
        Me.cboLocalUseAnswer3 = New System.Windows.Forms.ComboBox
        Me.lblLocalUseQuestion4 = New System.Windows.Forms.Label
        Me.lblLocalUseQuestion3 = New System.Windows.Forms.Label
        Me.lblLocalUseQuestion2 = New System.Windows.Forms.Label
        Me.lblLocalUseQuestion6 = New System.Windows.Forms.Label
        Me.lblLocalUseQuestion5 = New System.Windows.Forms.Label
        Me.lblLocalUseQuestion1 = New System.Windows.Forms.Label
        Me.utpAdditionalInfo2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.grpAuthRep = New WIC.Windows.Common.GroupBox(Me.components)
        Me.ucboRegisterToVote = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.btnRepresentativeHistory = New System.Windows.Forms.Button
        Me.ucboEducationLevel = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.lblRegisterToVote = New Infragistics.Win.Misc.UltraLabel
        Me.lblEduLevel = New Infragistics.Win.Misc.UltraLabel
        Me.ucboMaritalStatus = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.ucboRelationshipRepresentative = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.lblMaritalStatus = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.txtAuthRepMI = New System.Windows.Forms.TextBox
        Me.txtAuthRepFirst = New System.Windows.Forms.TextBox
        Me.lblAuthRepMI = New Infragistics.Win.Misc.UltraLabel
        Me.lblAuthRepFirst = New Infragistics.Win.Misc.UltraLabel
        Me.lblAuthRepLast = New Infragistics.Win.Misc.UltraLabel
        Me.txtAuthRepLast = New System.Windows.Forms.TextBox
        Me.grpHouseholdLanguage = New WIC.Windows.Common.GroupBox(Me.components)
        Me.ucboLanguage2 = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.ucboCorrespondencePreference = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.lblCorrespondencePreference = New Infragistics.Win.Misc.UltraLabel
        Me.chkNeedInterpreter = New System.Windows.Forms.CheckBox
        Me.chkLanguage2Spoken = New System.Windows.Forms.CheckBox
        Me.chkLanguage2Read = New System.Windows.Forms.CheckBox
        Me.chkLanguage1Spoken = New System.Windows.Forms.CheckBox
        Me.chkLanguage1Read = New System.Windows.Forms.CheckBox
        Me.ucboLanguage1 = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.lblLanguage2 = New Infragistics.Win.Misc.UltraLabel
        Me.lblLanguage1 = New Infragistics.Win.Misc.UltraLabel
        Me.grpOther = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lblWICPriorityVal = New Infragistics.Win.Misc.UltraLabel
        Me.lblTerminationDateVal = New Infragistics.Win.Misc.UltraLabel
        Me.lblTerminationReasonVal = New Infragistics.Win.Misc.UltraLabel
        Me.lblApplicationDateVal = New Infragistics.Win.Misc.UltraLabel
        Me.lblWICPriorityText = New Infragistics.Win.Misc.UltraLabel
        Me.lblTermDateText = New Infragistics.Win.Misc.UltraLabel
        Me.lblAppDateText = New Infragistics.Win.Misc.UltraLabel
        Me.lblTermReasonText = New Infragistics.Win.Misc.UltraLabel
        Me.lblInEligibilityReasonVal = New Infragistics.Win.Misc.UltraLabel
        Me.lblInEligReasonText = New Infragistics.Win.Misc.UltraLabel
        Me.lblInEligibilityDateVal = New Infragistics.Win.Misc.UltraLabel
        Me.lblInEligibilityDateText = New Infragistics.Win.Misc.UltraLabel
        Me.lblWaitingListBeginDateVal = New Infragistics.Win.Misc.UltraLabel
        Me.lblWaitListBeginDTText = New Infragistics.Win.Misc.UltraLabel
        Me.grpAltRepProxy2 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.ucboRelationshipAltRepresentative2 = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.txtProxyMI = New System.Windows.Forms.TextBox
        Me.txtProxyFirst = New System.Windows.Forms.TextBox
        Me.lblProxyMi = New Infragistics.Win.Misc.UltraLabel
        Me.lblProxyFirst = New Infragistics.Win.Misc.UltraLabel
        Me.lblProxyLast = New Infragistics.Win.Misc.UltraLabel
        Me.txtProxyLast = New System.Windows.Forms.TextBox
        Me.grpAltRepProxy1 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.ucboRelationshipAltRepresentative1 = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.txtAltAuthRepMI = New System.Windows.Forms.TextBox
        Me.txtAltAuthRepFirst = New System.Windows.Forms.TextBox
        Me.lblAltAuthRepMI = New Infragistics.Win.Misc.UltraLabel
        Me.lblAltAuthRepFirst = New Infragistics.Win.Misc.UltraLabel
        Me.lblAltAuthRepLast = New Infragistics.Win.Misc.UltraLabel
        Me.txtAltAuthRepLast = New System.Windows.Forms.TextBox
        Me.tpDemographics = New System.Windows.Forms.TabPage
        Me.utcDemographics = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.utscDemographics = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkBatchIssuance = New System.Windows.Forms.CheckBox
        Me.utpSubDemographics.SuspendLayout()
        CType(Me.uccDateOfBirth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboReasonNotPresent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboResidencyProof, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboIDProof, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboGender, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPhysicallyPresent.SuspendLayout()
        Me.grpAnnualIncome.SuspendLayout()
        Me.grpMailAddr.SuspendLayout()
        Me.grpHomeless.SuspendLayout()
        CType(Me.uccDateVerify, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMother.SuspendLayout()
        Me.utpAdditionalInfo1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgDupes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboMedicalHomeType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboInsuranceType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboDisability, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboHowHeardWic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStateUseQuestions.SuspendLayout()
        Me.grpLocalQuestions.SuspendLayout()
        Me.utpAdditionalInfo2.SuspendLayout()
        Me.grpAuthRep.SuspendLayout()
        CType(Me.ucboRegisterToVote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboEducationLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboMaritalStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboRelationshipRepresentative, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHouseholdLanguage.SuspendLayout()
        CType(Me.ucboLanguage2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboCorrespondencePreference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboLanguage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOther.SuspendLayout()
        Me.grpAltRepProxy2.SuspendLayout()
        CType(Me.ucboRelationshipAltRepresentative2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAltRepProxy1.SuspendLayout()
        CType(Me.ucboRelationshipAltRepresentative1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utcDemographics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcDemographics.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpSubDemographics
        '
        Me.utpSubDemographics.Controls.Add(Me.chkBatchIssuance)
        Me.utpSubDemographics.Controls.Add(Me.uccDateOfBirth)
        Me.utpSubDemographics.Controls.Add(Me.btnInitialContact)
        Me.utpSubDemographics.Controls.Add(Me.ucboReasonNotPresent)
        Me.utpSubDemographics.Controls.Add(Me.ucboResidencyProof)
        Me.utpSubDemographics.Controls.Add(Me.ucboIDProof)
        Me.utpSubDemographics.Controls.Add(Me.ucboGender)
        Me.utpSubDemographics.Controls.Add(Me.txtMedicaidID)
        Me.utpSubDemographics.Controls.Add(Me.lblMedicaidID)
        Me.utpSubDemographics.Controls.Add(Me.btnAddressHistory)
        Me.utpSubDemographics.Controls.Add(Me.umeTelephone2)
        Me.utpSubDemographics.Controls.Add(Me.umeTelephone1)
        Me.utpSubDemographics.Controls.Add(Me.umeSocialSecurityNumber)
        Me.utpSubDemographics.Controls.Add(Me.umeResidenceZip)
        Me.utpSubDemographics.Controls.Add(Me.umeResidenceState)
        Me.utpSubDemographics.Controls.Add(Me.lblEmail)
        Me.utpSubDemographics.Controls.Add(Me.lblIDProof)
        Me.utpSubDemographics.Controls.Add(Me.lblResidencyProof)
        Me.utpSubDemographics.Controls.Add(Me.grpPhysicallyPresent)
        Me.utpSubDemographics.Controls.Add(Me.txtEmail)
        Me.utpSubDemographics.Controls.Add(Me.lblState)
        Me.utpSubDemographics.Controls.Add(Me.grpAnnualIncome)
        Me.utpSubDemographics.Controls.Add(Me.chkHomeless)
        Me.utpSubDemographics.Controls.Add(Me.btnRaceEthnicity)
        Me.utpSubDemographics.Controls.Add(Me.lblSocialSecurityNumber)
        Me.utpSubDemographics.Controls.Add(Me.chkLivingWithFosterParents)
        Me.utpSubDemographics.Controls.Add(Me.lblGender)
        Me.utpSubDemographics.Controls.Add(Me.btnCopyDemographics)
        Me.utpSubDemographics.Controls.Add(Me.txtComment2)
        Me.utpSubDemographics.Controls.Add(Me.cboClinicAssigned)
        Me.utpSubDemographics.Controls.Add(Me.lblTelephone1)
        Me.utpSubDemographics.Controls.Add(Me.cboResource)
        Me.utpSubDemographics.Controls.Add(Me.txtComment1)
        Me.utpSubDemographics.Controls.Add(Me.lblResource)
        Me.utpSubDemographics.Controls.Add(Me.lblClinicAssigned)
        Me.utpSubDemographics.Controls.Add(Me.lblComment2)
        Me.utpSubDemographics.Controls.Add(Me.lblComment1)
        Me.utpSubDemographics.Controls.Add(Me.lblTelephone2)
        Me.utpSubDemographics.Controls.Add(Me.grpMailAddr)
        Me.utpSubDemographics.Controls.Add(Me.cboResidenceCity)
        Me.utpSubDemographics.Controls.Add(Me.cboResidenceCounty)
        Me.utpSubDemographics.Controls.Add(Me.lblCounty)
        Me.utpSubDemographics.Controls.Add(Me.lblResidenceZip)
        Me.utpSubDemographics.Controls.Add(Me.lblCity)
        Me.utpSubDemographics.Controls.Add(Me.txtResidenceAddress)
        Me.utpSubDemographics.Controls.Add(Me.txtMI)
        Me.utpSubDemographics.Controls.Add(Me.txtFirstName)
        Me.utpSubDemographics.Controls.Add(Me.lblDateOfBirth)
        Me.utpSubDemographics.Controls.Add(Me.lblMI)
        Me.utpSubDemographics.Controls.Add(Me.lblFirstName)
        Me.utpSubDemographics.Controls.Add(Me.lblLastName)
        Me.utpSubDemographics.Controls.Add(Me.lblResidenceAddr)
        Me.utpSubDemographics.Controls.Add(Me.txtLastName)
        Me.utpSubDemographics.Controls.Add(Me.grpHomeless)
        Me.utpSubDemographics.Controls.Add(Me.cboWICStatus)
        Me.utpSubDemographics.Controls.Add(Me.lblWicStatus)
        Me.utpSubDemographics.Controls.Add(Me.chkMigrant)
        Me.utpSubDemographics.Controls.Add(Me.grpMother)
        Me.utpSubDemographics.Controls.Add(Me.lblReasonNotPresent)
        Me.utpSubDemographics.Location = New System.Drawing.Point(2, 2)
        Me.utpSubDemographics.Name = "utpSubDemographics"
        Me.utpSubDemographics.Size = New System.Drawing.Size(746, 477)
        '
        'uccDateOfBirth
        '
        Appearance238.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance238.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccDateOfBirth.Appearance = Appearance238
        Me.uccDateOfBirth.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateOfBirth.DateButtons.Add(DateButton2)
        Me.uccDateOfBirth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccDateOfBirth.Location = New System.Drawing.Point(528, 16)
        Me.uccDateOfBirth.MonthScrollChange = 1
        Me.uccDateOfBirth.Name = "uccDateOfBirth"
        Me.uccDateOfBirth.NonAutoSizeHeight = 21
        Me.uccDateOfBirth.NullDateLabel = ""
        Me.uccDateOfBirth.Size = New System.Drawing.Size(84, 21)
        Me.uccDateOfBirth.TabIndex = 3
        Me.uccDateOfBirth.Tag = "DateOfBirth"
        Me.uccDateOfBirth.Value = New Date(2013, 3, 18, 0, 0, 0, 0)
        Me.uccDateOfBirth.YearScrollChange = 1
        '
        'btnInitialContact
        '
        Me.btnInitialContact.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnInitialContact.Location = New System.Drawing.Point(361, 135)
        Me.btnInitialContact.Name = "btnInitialContact"
        Me.btnInitialContact.Size = New System.Drawing.Size(84, 33)
        Me.btnInitialContact.TabIndex = 14
        Me.btnInitialContact.Tag = "InitialContact"
        Me.btnInitialContact.Text = "Initial Contact"
        '
        'ucboReasonNotPresent
        '
        Appearance_ucboReasonNotPresent.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance_ucboReasonNotPresent.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboReasonNotPresent.Appearance = Appearance_ucboReasonNotPresent
        Me.ucboReasonNotPresent.AutoSize = False
        Me.ucboReasonNotPresent.CheckedListSettings.CheckStateMember = ""
        Me.ucboReasonNotPresent.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance237.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance237.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboReasonNotPresent.DisplayLayout.Override.HotTrackRowAppearance = Appearance237
        Me.ucboReasonNotPresent.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.ucboReasonNotPresent.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboReasonNotPresent.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboReasonNotPresent.Enabled = False
        Me.ucboReasonNotPresent.Location = New System.Drawing.Point(612, 322)
        Me.ucboReasonNotPresent.Name = "ucboReasonNotPresent"
        Me.ucboReasonNotPresent.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboReasonNotPresent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboReasonNotPresent.Size = New System.Drawing.Size(123, 21)
        Me.ucboReasonNotPresent.TabIndex = 28
        Me.ucboReasonNotPresent.Tag = "Reason"
        '
        'ucboResidencyProof
        '
        Appearance_ucboResidencyProof.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance_ucboResidencyProof.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboResidencyProof.Appearance = Appearance_ucboResidencyProof
        Me.ucboResidencyProof.AutoSize = False
        Me.ucboResidencyProof.CheckedListSettings.CheckStateMember = ""
        Me.ucboResidencyProof.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance12.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance12.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboResidencyProof.DisplayLayout.Override.HotTrackRowAppearance = Appearance12
        Me.ucboResidencyProof.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.ucboResidencyProof.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboResidencyProof.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboResidencyProof.Location = New System.Drawing.Point(579, 291)
        Me.ucboResidencyProof.MaxDropDownItems = 20
        Me.ucboResidencyProof.Name = "ucboResidencyProof"
        Me.ucboResidencyProof.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboResidencyProof.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboResidencyProof.Size = New System.Drawing.Size(156, 21)
        Me.ucboResidencyProof.TabIndex = 22
        Me.ucboResidencyProof.Tag = "Residency"
        '
        'ucboIDProof
        '
        Appearance_ucboIDProof.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance_ucboIDProof.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboIDProof.Appearance = Appearance_ucboIDProof
        Me.ucboIDProof.AutoSize = False
        Me.ucboIDProof.CheckedListSettings.CheckStateMember = ""
        Me.ucboIDProof.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance8.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance8.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboIDProof.DisplayLayout.Override.HotTrackRowAppearance = Appearance8
        Me.ucboIDProof.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.ucboIDProof.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboIDProof.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboIDProof.Location = New System.Drawing.Point(579, 261)
        Me.ucboIDProof.MaxDropDownItems = 20
        Me.ucboIDProof.Name = "ucboIDProof"
        Me.ucboIDProof.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboIDProof.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboIDProof.Size = New System.Drawing.Size(156, 21)
        Me.ucboIDProof.TabIndex = 21
        Me.ucboIDProof.Tag = "ID"
        '
        'ucboGender
        '
        Appearance_ucboGender.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance_ucboGender.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboGender.Appearance = Appearance_ucboGender
        Me.ucboGender.AutoSize = False
        Me.ucboGender.CheckedListSettings.CheckStateMember = ""
        Me.ucboGender.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance27.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance27.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboGender.DisplayLayout.Override.HotTrackRowAppearance = Appearance27
        Me.ucboGender.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.ucboGender.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboGender.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboGender.Location = New System.Drawing.Point(663, 16)
        Me.ucboGender.Name = "ucboGender"
        Me.ucboGender.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboGender.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboGender.Size = New System.Drawing.Size(68, 21)
        Me.ucboGender.TabIndex = 4
        Me.ucboGender.Tag = "Gender"
        '
        'txtMedicaidID
        '
        Me.txtMedicaidID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMedicaidID.Location = New System.Drawing.Point(528, 104)
        Me.txtMedicaidID.Name = "txtMedicaidID"
        Me.txtMedicaidID.Size = New System.Drawing.Size(124, 20)
        Me.txtMedicaidID.TabIndex = 12
        Me.txtMedicaidID.Tag = "Medicaid ID"
        '
        'lblMedicaidID
        '
        Appearance_lblMedicaidID.BackColor = System.Drawing.Color.Transparent
        Appearance_lblMedicaidID.TextHAlignAsString = "Right"
        Me.lblMedicaidID.Appearance = Appearance_lblMedicaidID
        Appearance2.BackColor = System.Drawing.Color.White
        Me.lblMedicaidID.HotTrackAppearance = Appearance2
        Me.lblMedicaidID.Location = New System.Drawing.Point(490, 104)
        Me.lblMedicaidID.Name = "lblMedicaidID"
        Me.lblMedicaidID.Size = New System.Drawing.Size(35, 19)
        Me.lblMedicaidID.TabIndex = 111
        Me.lblMedicaidID.Text = "PMI #"
        '
        'btnAddressHistory
        '
        Me.btnAddressHistory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddressHistory.Location = New System.Drawing.Point(454, 135)
        Me.btnAddressHistory.Name = "btnAddressHistory"
        Me.btnAddressHistory.Size = New System.Drawing.Size(84, 33)
        Me.btnAddressHistory.TabIndex = 15
        Me.btnAddressHistory.Tag = "AddressHistory"
        Me.btnAddressHistory.Text = "Address History"
        '
        'umeTelephone2
        '
        Appearance11.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance11.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeTelephone2.Appearance = Appearance11
        Me.umeTelephone2.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeTelephone2.InputMask = "999-999-9999"
        Me.umeTelephone2.Location = New System.Drawing.Point(88, 343)
        Me.umeTelephone2.Name = "umeTelephone2"
        Me.umeTelephone2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTelephone2.Size = New System.Drawing.Size(80, 20)
        Me.umeTelephone2.TabIndex = 25
        Me.umeTelephone2.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeTelephone2.Tag = "Telephone2"
        Me.umeTelephone2.Text = "--"
        '
        'umeTelephone1
        '
        Appearance3.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance3.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeTelephone1.Appearance = Appearance3
        Me.umeTelephone1.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeTelephone1.InputMask = "999-999-9999"
        Me.umeTelephone1.Location = New System.Drawing.Point(88, 319)
        Me.umeTelephone1.Name = "umeTelephone1"
        Me.umeTelephone1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTelephone1.Size = New System.Drawing.Size(80, 20)
        Me.umeTelephone1.TabIndex = 23
        Me.umeTelephone1.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeTelephone1.Tag = "Telephone1"
        Me.umeTelephone1.Text = "--"
        '
        'umeSocialSecurityNumber
        '
        Appearance9.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance9.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeSocialSecurityNumber.Appearance = Appearance9
        Me.umeSocialSecurityNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeSocialSecurityNumber.InputMask = "999-99-9999"
        Me.umeSocialSecurityNumber.Location = New System.Drawing.Point(528, 73)
        Me.umeSocialSecurityNumber.Name = "umeSocialSecurityNumber"
        Me.umeSocialSecurityNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeSocialSecurityNumber.Size = New System.Drawing.Size(72, 20)
        Me.umeSocialSecurityNumber.TabIndex = 10
        Me.umeSocialSecurityNumber.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeSocialSecurityNumber.Tag = "SSN"
        Me.umeSocialSecurityNumber.Text = "--"
        '
        'umeResidenceZip
        '
        Appearance5.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance5.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeResidenceZip.Appearance = Appearance5
        Me.umeResidenceZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeResidenceZip.InputMask = "#####-9999"
        Me.umeResidenceZip.Location = New System.Drawing.Point(380, 76)
        Me.umeResidenceZip.Name = "umeResidenceZip"
        Me.umeResidenceZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeResidenceZip.Size = New System.Drawing.Size(68, 20)
        Me.umeResidenceZip.TabIndex = 9
        Me.umeResidenceZip.Tag = "ResidenceZip"
        Me.umeResidenceZip.Text = "-"
        '
        'umeResidenceState
        '
        Appearance135.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance135.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeResidenceState.Appearance = Appearance135
        Me.umeResidenceState.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeResidenceState.InputMask = ">AA"
        Me.umeResidenceState.Location = New System.Drawing.Point(310, 76)
        Me.umeResidenceState.Name = "umeResidenceState"
        Me.umeResidenceState.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeResidenceState.Size = New System.Drawing.Size(32, 20)
        Me.umeResidenceState.TabIndex = 8
        Me.umeResidenceState.Tag = "ResidenceState"
        '
        'lblEmail
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.lblEmail.Appearance = Appearance1
        Me.lblEmail.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEmail.Location = New System.Drawing.Point(12, 138)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(36, 18)
        Me.lblEmail.TabIndex = 110
        Me.lblEmail.Text = "E-mail"
        '
        'lblIDProof
        '
        Me.lblIDProof.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblIDProof.Location = New System.Drawing.Point(528, 263)
        Me.lblIDProof.Name = "lblIDProof"
        Me.lblIDProof.Size = New System.Drawing.Size(48, 18)
        Me.lblIDProof.TabIndex = 89
        Me.lblIDProof.Text = "ID Proof"
        '
        'lblResidencyProof
        '
        Me.lblResidencyProof.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblResidencyProof.Location = New System.Drawing.Point(488, 293)
        Me.lblResidencyProof.Name = "lblResidencyProof"
        Me.lblResidencyProof.Size = New System.Drawing.Size(88, 18)
        Me.lblResidencyProof.TabIndex = 83
        Me.lblResidencyProof.Text = "Residency Proof"
        '
        'grpPhysicallyPresent
        '
        Me.grpPhysicallyPresent.BackColor = System.Drawing.Color.Transparent
        Me.grpPhysicallyPresent.Controls.Add(Me.radNo)
        Me.grpPhysicallyPresent.Controls.Add(Me.radYes)
        Me.grpPhysicallyPresent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPhysicallyPresent.Location = New System.Drawing.Point(392, 314)
        Me.grpPhysicallyPresent.Name = "grpPhysicallyPresent"
        Me.grpPhysicallyPresent.Size = New System.Drawing.Size(108, 52)
        Me.grpPhysicallyPresent.TabIndex = 27
        Me.grpPhysicallyPresent.TabStop = False
        Me.grpPhysicallyPresent.Tag = "PhysciallyPresent"
        Me.grpPhysicallyPresent.Text = "Physically Present"
        '
        'radNo
        '
        Me.radNo.BackColor = System.Drawing.Color.Transparent
        Me.radNo.Enabled = False
        Me.radNo.Location = New System.Drawing.Point(56, 20)
        Me.radNo.Name = "radNo"
        Me.radNo.Size = New System.Drawing.Size(44, 24)
        Me.radNo.TabIndex = 34
        Me.radNo.Text = "No"
        Me.radNo.UseVisualStyleBackColor = False
        '
        'radYes
        '
        Me.radYes.BackColor = System.Drawing.Color.Transparent
        Me.radYes.Enabled = False
        Me.radYes.Location = New System.Drawing.Point(12, 20)
        Me.radYes.Name = "radYes"
        Me.radYes.Size = New System.Drawing.Size(44, 24)
        Me.radYes.TabIndex = 33
        Me.radYes.Text = "Yes"
        Me.radYes.UseVisualStyleBackColor = False
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmail.Location = New System.Drawing.Point(56, 136)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Pattern = Nothing
        Me.txtEmail.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmail.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtEmail.Size = New System.Drawing.Size(216, 20)
        Me.txtEmail.TabIndex = 13
        Me.txtEmail.Tag = "Residenceemtail"
        Me.txtEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblState
        '
        Me.lblState.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblState.Location = New System.Drawing.Point(271, 78)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(31, 16)
        Me.lblState.TabIndex = 102
        Me.lblState.Text = "State"
        '
        'grpAnnualIncome
        '
        Me.grpAnnualIncome.BackColor = System.Drawing.Color.Transparent
        Me.grpAnnualIncome.Controls.Add(Me.btnIncomeCalculator)
        Me.grpAnnualIncome.Controls.Add(Me.lblAnnualIncomeValue)
        Me.grpAnnualIncome.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAnnualIncome.Location = New System.Drawing.Point(547, 173)
        Me.grpAnnualIncome.Name = "grpAnnualIncome"
        Me.grpAnnualIncome.Size = New System.Drawing.Size(188, 60)
        Me.grpAnnualIncome.TabIndex = 18
        Me.grpAnnualIncome.TabStop = False
        Me.grpAnnualIncome.Text = "Monthly Income"
        Me.grpAnnualIncome.Visible = False
        '
        'btnIncomeCalculator
        '
        Me.btnIncomeCalculator.Location = New System.Drawing.Point(128, 16)
        Me.btnIncomeCalculator.Name = "btnIncomeCalculator"
        Me.btnIncomeCalculator.Size = New System.Drawing.Size(32, 32)
        Me.btnIncomeCalculator.TabIndex = 0
        '
        'lblAnnualIncomeValue
        '
        Me.lblAnnualIncomeValue.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblAnnualIncomeValue.Location = New System.Drawing.Point(24, 23)
        Me.lblAnnualIncomeValue.Name = "lblAnnualIncomeValue"
        Me.lblAnnualIncomeValue.Size = New System.Drawing.Size(92, 18)
        Me.lblAnnualIncomeValue.TabIndex = 0
        Me.lblAnnualIncomeValue.Text = "$0"
        '
        'chkHomeless
        '
        Me.chkHomeless.BackColor = System.Drawing.Color.Transparent
        Me.chkHomeless.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkHomeless.Location = New System.Drawing.Point(32, 259)
        Me.chkHomeless.Name = "chkHomeless"
        Me.chkHomeless.Size = New System.Drawing.Size(16, 16)
        Me.chkHomeless.TabIndex = 19
        Me.chkHomeless.Tag = "Homeless"
        '
        'btnRaceEthnicity
        '
        Me.btnRaceEthnicity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRaceEthnicity.Location = New System.Drawing.Point(640, 134)
        Me.btnRaceEthnicity.Name = "btnRaceEthnicity"
        Me.btnRaceEthnicity.Size = New System.Drawing.Size(84, 33)
        Me.btnRaceEthnicity.TabIndex = 16
        Me.btnRaceEthnicity.Tag = "RaceEthnicity"
        Me.btnRaceEthnicity.Text = "Race/Ethnicity"
        '
        'lblSocialSecurityNumber
        '
        Appearance28.TextHAlignAsString = "Right"
        Me.lblSocialSecurityNumber.Appearance = Appearance28
        Me.lblSocialSecurityNumber.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSocialSecurityNumber.Location = New System.Drawing.Point(497, 75)
        Me.lblSocialSecurityNumber.Name = "lblSocialSecurityNumber"
        Me.lblSocialSecurityNumber.Size = New System.Drawing.Size(28, 18)
        Me.lblSocialSecurityNumber.TabIndex = 78
        Me.lblSocialSecurityNumber.Text = "SSN"
        '
        'chkLivingWithFosterParents
        '
        Me.chkLivingWithFosterParents.BackColor = System.Drawing.Color.Transparent
        Me.chkLivingWithFosterParents.Location = New System.Drawing.Point(468, 404)
        Me.chkLivingWithFosterParents.Name = "chkLivingWithFosterParents"
        Me.chkLivingWithFosterParents.Size = New System.Drawing.Size(168, 24)
        Me.chkLivingWithFosterParents.TabIndex = 31
        Me.chkLivingWithFosterParents.Tag = "Foster"
        Me.chkLivingWithFosterParents.Text = "Living with Foster Parent(s)"
        Me.chkLivingWithFosterParents.UseVisualStyleBackColor = False
        '
        'lblGender
        '
        Me.lblGender.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblGender.Location = New System.Drawing.Point(621, 18)
        Me.lblGender.Name = "lblGender"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
