Partial Public Class frmPrescreenApplicant
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrescreenApplicant))
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grpCertInfo = New WIC.Windows.Common.GroupBox(Me.components)
        Me.uccVOCCertEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblCertEndDate = New System.Windows.Forms.Label
        Me.chkAppHasVOCDoc = New System.Windows.Forms.CheckBox
        Me.lblHeardaboutWIC = New System.Windows.Forms.Label
        Me.grpOnCompletion = New WIC.Windows.Common.GroupBox(Me.components)
        Me.rdoOpenParticipantFolder = New System.Windows.Forms.RadioButton
        Me.rdoReturnToParticipantList = New System.Windows.Forms.RadioButton
        Me.rdoAddAnotherMember = New System.Windows.Forms.RadioButton
        Me.chkScheduleAppt = New System.Windows.Forms.CheckBox
        Me.lblAppDateTime = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblAppDatTimeValue = New System.Windows.Forms.Label
        Me.cboResidenceCity = New System.Windows.Forms.ComboBox
        Me.cboResidenceCounty = New System.Windows.Forms.ComboBox
        Me.lblCounty = New System.Windows.Forms.Label
        Me.lblResidenceZip = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.txtResidenceAddress = New System.Windows.Forms.TextBox
        Me.txtMiddleInitial = New System.Windows.Forms.TextBox
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.lblMI = New System.Windows.Forms.Label
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.lblLastName = New System.Windows.Forms.Label
        Me.lblResidenceAddr = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.cboGender = New System.Windows.Forms.ComboBox
        Me.lblGender = New System.Windows.Forms.Label
        Me.lblDateOfBirth = New System.Windows.Forms.Label
        Me.cboWICCategory = New System.Windows.Forms.ComboBox
        Me.lblWicCategory = New System.Windows.Forms.Label
        Me.grpMailAddr = New WIC.Windows.Common.GroupBox(Me.components)
        Me.umeMailingZip = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeMailingState = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.lblMailZip = New System.Windows.Forms.Label
        Me.lblMailState = New System.Windows.Forms.Label
        Me.txtMailingCity = New System.Windows.Forms.TextBox
        Me.lblMailCity = New System.Windows.Forms.Label
        Me.txtMailingAddress = New System.Windows.Forms.TextBox
        Me.lblMailAddr = New System.Windows.Forms.Label
        Me.btnSameAsResidence = New System.Windows.Forms.Button
        Me.txtComment2 = New System.Windows.Forms.TextBox
        Me.lblTelephone1 = New System.Windows.Forms.Label
        Me.txtComment1 = New System.Windows.Forms.TextBox
        Me.lblComment2 = New System.Windows.Forms.Label
        Me.lblComment1 = New System.Windows.Forms.Label
        Me.lblTelephone2 = New System.Windows.Forms.Label
        Me.cboClinicAssigned = New System.Windows.Forms.ComboBox
        Me.cboStaffMember = New System.Windows.Forms.ComboBox
        Me.lblStaffMember = New System.Windows.Forms.Label
        Me.lblClinicAssigned = New System.Windows.Forms.Label
        Me.grpHouseholdLanguage = New WIC.Windows.Common.GroupBox(Me.components)
        Me.cboCorrespondencePreference = New System.Windows.Forms.ComboBox
        Me.lblCorrespondencePreference = New System.Windows.Forms.Label
        Me.chkNeedInterpreter = New System.Windows.Forms.CheckBox
        Me.chkLanguage2Spoken = New System.Windows.Forms.CheckBox
        Me.chkLanguage2Read = New System.Windows.Forms.CheckBox
        Me.chkLanguage1Spoken = New System.Windows.Forms.CheckBox
        Me.chkLanguage1Read = New System.Windows.Forms.CheckBox
        Me.cboLanguage2 = New System.Windows.Forms.ComboBox
        Me.cboLanguage1 = New System.Windows.Forms.ComboBox
        Me.lblLanguage2 = New System.Windows.Forms.Label
        Me.lblLanguage1 = New System.Windows.Forms.Label
        Me.grpIncomeCalculator = New System.Windows.Forms.GroupBox()
        Me.umeIncomeCalculator = New Infragistics.Win.Misc.UltraButton()
        Me.lblResidenceState = New System.Windows.Forms.Label
        Me.uccDateOfBirth = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo()
        Me.umeResidenceZip = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeResidenceState = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeTelephone1 = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeTelephone2 = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnRaceEthnicity = New System.Windows.Forms.Button
        Me.ucboHeardAboutWIC = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.btnInitialContact = New System.Windows.Forms.Button
        Me.grpAuthorizedRepresentative = New System.Windows.Forms.GroupBox
        Me.ucboRegisterToVote = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.lblRegisterToVote = New Infragistics.Win.Misc.UltraLabel
        Me.ucboEducationLevel = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.lblEduLevel = New Infragistics.Win.Misc.UltraLabel
        Me.ucboMaritalStatus = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.lblMaritalStatus = New Infragistics.Win.Misc.UltraLabel
        Me.ucboRelationshipRepresentative = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.txtAuthRepMI = New System.Windows.Forms.TextBox
        Me.txtAuthRepFirst = New System.Windows.Forms.TextBox
        Me.lblAuthRepMI = New Infragistics.Win.Misc.UltraLabel
        Me.lblAuthRepFirst = New Infragistics.Win.Misc.UltraLabel
        Me.lblAuthRepLast = New Infragistics.Win.Misc.UltraLabel
        Me.txtAuthRepLast = New System.Windows.Forms.TextBox
        Me.grpCertInfo.SuspendLayout()
        CType(Me.uccVOCCertEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOnCompletion.SuspendLayout()
        Me.grpMailAddr.SuspendLayout()
        Me.grpHouseholdLanguage.SuspendLayout()
        Me.grpIncomeCalculator.SuspendLayout()
        CType(Me.uccDateOfBirth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboHeardAboutWIC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAuthorizedRepresentative.SuspendLayout()
        CType(Me.ucboRegisterToVote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboEducationLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboMaritalStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboRelationshipRepresentative, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpCertInfo
        '
        Me.grpCertInfo.Controls.Add(Me.uccVOCCertEndDate)
        Me.grpCertInfo.Controls.Add(Me.lblCertEndDate)
        Me.grpCertInfo.Controls.Add(Me.chkAppHasVOCDoc)
        Me.grpCertInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCertInfo.Location = New System.Drawing.Point(536, 268)
        Me.grpCertInfo.Name = "grpCertInfo"
        Me.grpCertInfo.Size = New System.Drawing.Size(220, 80)
        Me.grpCertInfo.TabIndex = 118
        Me.grpCertInfo.TabStop = False
        '
        'uccVOCCertEndDate
        '
        Me.uccVOCCertEndDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccVOCCertEndDate.Enabled = False
        Me.uccVOCCertEndDate.Format = "MM/dd/yyyy"
        Me.uccVOCCertEndDate.Location = New System.Drawing.Point(128, 48)
        Me.uccVOCCertEndDate.Name = "uccVOCCertEndDate"
        Me.uccVOCCertEndDate.NonAutoSizeHeight = 24
        Me.uccVOCCertEndDate.NullDateLabel = String.Empty
        Me.uccVOCCertEndDate.Size = New System.Drawing.Size(84, 21)
        Me.uccVOCCertEndDate.TabIndex = 120
        Me.uccVOCCertEndDate.Tag = "VOCCertEndDate"
        Me.uccVOCCertEndDate.Value = resources.GetObject("uccVOCCertEndDate.Value")
        '
        'lblCertEndDate
        '
        Me.lblCertEndDate.Enabled = False
        Me.lblCertEndDate.Location = New System.Drawing.Point(8, 48)
        Me.lblCertEndDate.Name = "lblCertEndDate"
        Me.lblCertEndDate.Size = New System.Drawing.Size(116, 23)
        Me.lblCertEndDate.TabIndex = 0
        Me.lblCertEndDate.Text = "Certification End Date"
        Me.lblCertEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAppHasVOCDoc
        '
        Me.chkAppHasVOCDoc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAppHasVOCDoc.Location = New System.Drawing.Point(20, 8)
        Me.chkAppHasVOCDoc.Name = "chkAppHasVOCDoc"
        Me.chkAppHasVOCDoc.Size = New System.Drawing.Size(164, 32)
        Me.chkAppHasVOCDoc.TabIndex = 119
        Me.chkAppHasVOCDoc.Tag = "AppHasVOCDoc"
        Me.chkAppHasVOCDoc.Text = "Applicant Has VOC Document"
        '
        'lblHeardaboutWIC
        '
        Me.lblHeardaboutWIC.Location = New System.Drawing.Point(8, 428)
        Me.lblHeardaboutWIC.Name = "lblHeardaboutWIC"
        Me.lblHeardaboutWIC.Size = New System.Drawing.Size(120, 23)
        Me.lblHeardaboutWIC.TabIndex = 0
        Me.lblHeardaboutWIC.Text = "How Heard about WIC"
        Me.lblHeardaboutWIC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpOnCompletion
        '
        Me.grpOnCompletion.Controls.Add(Me.rdoOpenParticipantFolder)
        Me.grpOnCompletion.Controls.Add(Me.rdoReturnToParticipantList)
        Me.grpOnCompletion.Controls.Add(Me.rdoAddAnotherMember)
        Me.grpOnCompletion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpOnCompletion.Location = New System.Drawing.Point(8, 528)
        Me.grpOnCompletion.Name = "grpOnCompletion"
        Me.grpOnCompletion.Size = New System.Drawing.Size(484, 48)
        Me.grpOnCompletion.TabIndex = 139
        Me.grpOnCompletion.TabStop = False
        Me.grpOnCompletion.Text = "On Completion"
        '
        'rdoOpenParticipantFolder
        '
        Me.rdoOpenParticipantFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoOpenParticipantFolder.Location = New System.Drawing.Point(340, 16)
        Me.rdoOpenParticipantFolder.Name = "rdoOpenParticipantFolder"
        Me.rdoOpenParticipantFolder.Size = New System.Drawing.Size(132, 24)
        Me.rdoOpenParticipantFolder.TabIndex = 142
        Me.rdoOpenParticipantFolder.Tag = "OpenParticipantFolder"
        Me.rdoOpenParticipantFolder.Text = "Open Participant Folder"
        '
        'rdoReturnToParticipantList
        '
        Me.rdoReturnToParticipantList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoReturnToParticipantList.Location = New System.Drawing.Point(196, 16)
        Me.rdoReturnToParticipantList.Name = "rdoReturnToParticipantList"
        Me.rdoReturnToParticipantList.Size = New System.Drawing.Size(136, 24)
        Me.rdoReturnToParticipantList.TabIndex = 141
        Me.rdoReturnToParticipantList.Tag = "ReturnToParticipantList"
        Me.rdoReturnToParticipantList.Text = "Return to Participant List"
        '
        'rdoAddAnotherMember
        '
        Me.rdoAddAnotherMember.Checked = True
        Me.rdoAddAnotherMember.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoAddAnotherMember.Location = New System.Drawing.Point(12, 16)
        Me.rdoAddAnotherMember.Name = "rdoAddAnotherMember"
        Me.rdoAddAnotherMember.Size = New System.Drawing.Size(176, 24)
        Me.rdoAddAnotherMember.TabIndex = 140
        Me.rdoAddAnotherMember.TabStop = True
        Me.rdoAddAnotherMember.Tag = "AddAnotherMember"
        Me.rdoAddAnotherMember.Text = "Add Another Household Member"
        '
        'chkScheduleAppt
        '
        Me.chkScheduleAppt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkScheduleAppt.Location = New System.Drawing.Point(348, 584)
        Me.chkScheduleAppt.Name = "chkScheduleAppt"
        Me.chkScheduleAppt.Size = New System.Drawing.Size(144, 24)
        Me.chkScheduleAppt.TabIndex = 143
        Me.chkScheduleAppt.Tag = "ScheduleAppt"
        Me.chkScheduleAppt.Text = "Schedule Appointment"
        '
        'lblAppDateTime
        '
        Me.lblAppDateTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblAppDateTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAppDateTime.Location = New System.Drawing.Point(8, 584)
        Me.lblAppDateTime.Name = "lblAppDateTime"
        Me.lblAppDateTime.Size = New System.Drawing.Size(88, 23)
        Me.lblAppDateTime.TabIndex = 0
        Me.lblAppDateTime.Text = "Application Date"
        Me.lblAppDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(592, 584)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 144
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(672, 584)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 145
        Me.btnCancel.Text = "Cancel"
        '
        'lblAppDatTimeValue
        '
        Me.lblAppDatTimeValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAppDatTimeValue.Location = New System.Drawing.Point(100, 584)
        Me.lblAppDatTimeValue.Name = "lblAppDatTimeValue"
        Me.lblAppDatTimeValue.Size = New System.Drawing.Size(68, 23)
        Me.lblAppDatTimeValue.TabIndex = 0
        Me.lblAppDatTimeValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboResidenceCity
        '
        Me.cboResidenceCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResidenceCity.Enabled = False
        Me.cboResidenceCity.Location = New System.Drawing.Point(60, 68)
        Me.cboResidenceCity.Name = "cboResidenceCity"
        Me.cboResidenceCity.Size = New System.Drawing.Size(220, 21)
        Me.cboResidenceCity.TabIndex = 7
        Me.cboResidenceCity.Tag = "ResidenceCity"
        '
        'cboResidenceCounty
        '
        Me.cboResidenceCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResidenceCounty.Enabled = False
        Me.cboResidenceCounty.Location = New System.Drawing.Point(60, 96)
        Me.cboResidenceCounty.Name = "cboResidenceCounty"
        Me.cboResidenceCounty.Size = New System.Drawing.Size(220, 21)
        Me.cboResidenceCounty.TabIndex = 11
        Me.cboResidenceCounty.Tag = "ResidenceCounty"
        '
        'lblCounty
        '
        Me.lblCounty.Location = New System.Drawing.Point(8, 96)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(48, 23)
        Me.lblCounty.TabIndex = 0
        Me.lblCounty.Text = "County"
        Me.lblCounty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResidenceZip
        '
        Me.lblResidenceZip.Location = New System.Drawing.Point(394, 66)
        Me.lblResidenceZip.Name = "lblResidenceZip"
        Me.lblResidenceZip.Size = New System.Drawing.Size(24, 23)
        Me.lblResidenceZip.TabIndex = 0
        Me.lblResidenceZip.Text = "ZIP"
        Me.lblResidenceZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCity
        '
        Me.lblCity.Enabled = False
        Me.lblCity.Location = New System.Drawing.Point(32, 68)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(24, 23)
        Me.lblCity.TabIndex = 0
        Me.lblCity.Text = "City"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtResidenceAddress
        '
        Me.txtResidenceAddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtResidenceAddress.Location = New System.Drawing.Point(60, 40)
        Me.txtResidenceAddress.MaxLength = 50
        Me.txtResidenceAddress.Name = "txtResidenceAddress"
        Me.txtResidenceAddress.Size = New System.Drawing.Size(468, 20)
        Me.txtResidenceAddress.TabIndex = 5
        Me.txtResidenceAddress.Tag = "ResidenceAddress"
        '
        'txtMiddleInitial
        '
        Me.txtMiddleInitial.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMiddleInitial.Location = New System.Drawing.Point(508, 12)
        Me.txtMiddleInitial.MaxLength = 1
        Me.txtMiddleInitial.Name = "txtMiddleInitial"
        Me.txtMiddleInitial.Size = New System.Drawing.Size(20, 20)
        Me.txtMiddleInitial.TabIndex = 3
        Me.txtMiddleInitial.Tag = "MiddleInitial"
        '
        'txtFirstName
        '
        Me.txtFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirstName.Location = New System.Drawing.Point(308, 12)
        Me.txtFirstName.MaxLength = 20
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(168, 20)
        Me.txtFirstName.TabIndex = 2
        Me.txtFirstName.Tag = "FirstName"
        '
        'lblMI
        '
        Me.lblMI.Location = New System.Drawing.Point(480, 12)
        Me.lblMI.Name = "lblMI"
        Me.lblMI.Size = New System.Drawing.Size(24, 23)
        Me.lblMI.TabIndex = 0
        Me.lblMI.Text = "MI"
        Me.lblMI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFirstName
        '
        Me.lblFirstName.Location = New System.Drawing.Point(272, 12)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(32, 23)
        Me.lblFirstName.TabIndex = 0
        Me.lblFirstName.Text = "First"
        Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLastName
        '
        Me.lblLastName.Location = New System.Drawing.Point(8, 12)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(48, 23)
        Me.lblLastName.TabIndex = 0
        Me.lblLastName.Text = "Last"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResidenceAddr
        '
        Me.lblResidenceAddr.Location = New System.Drawing.Point(8, 40)
        Me.lblResidenceAddr.Name = "lblResidenceAddr"
        Me.lblResidenceAddr.Size = New System.Drawing.Size(48, 23)
        Me.lblResidenceAddr.TabIndex = 0
        Me.lblResidenceAddr.Text = "Address"
        Me.lblResidenceAddr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLastName
        '
        Me.txtLastName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLastName.Location = New System.Drawing.Point(60, 12)
        Me.txtLastName.MaxLength = ReportParameterCount
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(208, 20)
        Me.txtLastName.TabIndex = 1
        Me.txtLastName.Tag = "LastName"
        '
        'cboGender
        '
        Me.cboGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGender.Enabled = False
        Me.cboGender.Location = New System.Drawing.Point(616, 68)
        Me.cboGender.Name = "cboGender"
        Me.cboGender.Size = New System.Drawing.Size(64, 21)
        Me.cboGender.TabIndex = 10
        Me.cboGender.Tag = "Gender"
        '
        'lblGender
        '
        Me.lblGender.Location = New System.Drawing.Point(544, 68)
        Me.lblGender.Name = "lblGender"
        Me.lblGender.Size = New System.Drawing.Size(64, 23)
        Me.lblGender.TabIndex = 0
        Me.lblGender.Text = "Gender"
        Me.lblGender.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateOfBirth
        '
        Me.lblDateOfBirth.Location = New System.Drawing.Point(544, 12)
        Me.lblDateOfBirth.Name = "lblDateOfBirth"
        Me.lblDateOfBirth.Size = New System.Drawing.Size(64, 23)
        Me.lblDateOfBirth.TabIndex = 0
        Me.lblDateOfBirth.Text = "Birth Date"
        Me.lblDateOfBirth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboWICCategory
        '
        Me.cboWICCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWICCategory.Items.AddRange(New Object() {Breastfeeding, Child, Infant, NonBreastfeeding, Pregnant})
        Me.cboWICCategory.Location = New System.Drawing.Point(616, 40)
        Me.cboWICCategory.Name = "cboWICCategory"
        Me.cboWICCategory.Size = New System.Drawing.Size(140, 21)
        Me.cboWICCategory.TabIndex = 6
        Me.cboWICCategory.Tag = "WICCategory"
        '
        'lblWicCategory
        '
        Me.lblWicCategory.Location = New System.Drawing.Point(532, 40)
        Me.lblWicCategory.Name = "lblWicCategory"
        Me.lblWicCategory.Size = New System.Drawing.Size(76, 23)
        Me.lblWicCategory.TabIndex = 0
        Me.lblWicCategory.Text = "WIC Category"
        Me.lblWicCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpMailAddr
        '
        Me.grpMailAddr.Controls.Add(Me.umeMailingZip)
        Me.grpMailAddr.Controls.Add(Me.umeMailingState)
        Me.grpMailAddr.Controls.Add(Me.lblMailZip)
        Me.grpMailAddr.Controls.Add(Me.lblMailState)
        Me.grpMailAddr.Controls.Add(Me.txtMailingCity)
        Me.grpMailAddr.Controls.Add(Me.lblMailCity)
        Me.grpMailAddr.Controls.Add(Me.txtMailingAddress)
        Me.grpMailAddr.Controls.Add(Me.lblMailAddr)
        Me.grpMailAddr.Controls.Add(Me.btnSameAsResidence)
        Me.grpMailAddr.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMailAddr.Location = New System.Drawing.Point(8, 268)
        Me.grpMailAddr.Name = "grpMailAddr"
        Me.grpMailAddr.Size = New System.Drawing.Size(520, 80)
        Me.grpMailAddr.TabIndex = 112
        Me.grpMailAddr.TabStop = False
        Me.grpMailAddr.Text = "Mail"
        '
        'umeMailingZip
        '
        Me.umeMailingZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeMailingZip.InputMask = "#####-9999"
        Me.umeMailingZip.Location = New System.Drawing.Point(440, 48)
        Me.umeMailingZip.Name = "umeMailingZip"
        Me.umeMailingZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeMailingZip.Size = New System.Drawing.Size(68, 20)
        Me.umeMailingZip.TabIndex = 117
        Me.umeMailingZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeMailingZip.Tag = "MailZip"
        Me.umeMailingZip.Text = "-"
        '
        'umeMailingState
        '
        Me.umeMailingState.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeMailingState.InputMask = ">AA"
        Me.umeMailingState.Location = New System.Drawing.Point(380, 48)
        Me.umeMailingState.Name = "umeMailingState"
        Me.umeMailingState.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeMailingState.Size = New System.Drawing.Size(28, 20)
        Me.umeMailingState.TabIndex = 116
        Me.umeMailingState.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeMailingState.Tag = "MailState"
        '
        'lblMailZip
        '
        Me.lblMailZip.Location = New System.Drawing.Point(412, 48)
        Me.lblMailZip.Name = "lblMailZip"
        Me.lblMailZip.Size = New System.Drawing.Size(24, 23)
        Me.lblMailZip.TabIndex = 0
        Me.lblMailZip.Text = "ZIP"
        Me.lblMailZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMailState
        '
        Me.lblMailState.Location = New System.Drawing.Point(344, 48)
        Me.lblMailState.Name = "lblMailState"
        Me.lblMailState.Size = New System.Drawing.Size(32, 23)
        Me.lblMailState.TabIndex = 0
        Me.lblMailState.Text = "State"
        Me.lblMailState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMailingCity
        '
        Me.txtMailingCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMailingCity.Location = New System.Drawing.Point(136, 48)
        Me.txtMailingCity.MaxLength = 30
        Me.txtMailingCity.Name = "txtMailingCity"
        Me.txtMailingCity.Size = New System.Drawing.Size(204, 20)
        Me.txtMailingCity.TabIndex = 115
        Me.txtMailingCity.Tag = "MailCity"
        '
        'lblMailCity
        '
        Me.lblMailCity.Location = New System.Drawing.Point(84, 48)
        Me.lblMailCity.Name = "lblMailCity"
        Me.lblMailCity.Size = New System.Drawing.Size(48, 23)
        Me.lblMailCity.TabIndex = 0
        Me.lblMailCity.Text = "City"
        Me.lblMailCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMailingAddress
        '
        Me.txtMailingAddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMailingAddress.Location = New System.Drawing.Point(136, 20)
        Me.txtMailingAddress.MaxLength = 50
        Me.txtMailingAddress.Name = "txtMailingAddress"
        Me.txtMailingAddress.Size = New System.Drawing.Size(372, 20)
        Me.txtMailingAddress.TabIndex = 114
        Me.txtMailingAddress.Tag = "MailAddress"
        '
        'lblMailAddr
        '
        Me.lblMailAddr.Location = New System.Drawing.Point(84, 20)
        Me.lblMailAddr.Name = "lblMailAddr"
        Me.lblMailAddr.Size = New System.Drawing.Size(48, 23)
        Me.lblMailAddr.TabIndex = 0
        Me.lblMailAddr.Text = "Address"
        Me.lblMailAddr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSameAsResidence
        '
        Me.btnSameAsResidence.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSameAsResidence.Location = New System.Drawing.Point(12, 24)
        Me.btnSameAsResidence.Name = "btnSameAsResidence"
        Me.btnSameAsResidence.Size = New System.Drawing.Size(64, 44)
        Me.btnSameAsResidence.TabIndex = 113
        Me.btnSameAsResidence.Text = "Same as Residence"
        '
        'txtComment2
        '
        Me.txtComment2.Location = New System.Drawing.Point(224, 384)
        Me.txtComment2.MaxLength = 30
        Me.txtComment2.Name = "txtComment2"
        Me.txtComment2.Size = New System.Drawing.Size(212, 20)
        Me.txtComment2.TabIndex = 124
        Me.txtComment2.Tag = "Comment2"
        '
        'lblTelephone1
        '
        Me.lblTelephone1.Location = New System.Drawing.Point(8, 356)
        Me.lblTelephone1.Name = "lblTelephone1"
        Me.lblTelephone1.Size = New System.Drawing.Size(68, 23)
        Me.lblTelephone1.TabIndex = 0
        Me.lblTelephone1.Text = "Telephone 1"
        Me.lblTelephone1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtComment1
        '
        Me.txtComment1.Location = New System.Drawing.Point(224, 356)
        Me.txtComment1.MaxLength = 30
        Me.txtComment1.Name = "txtComment1"
        Me.txtComment1.Size = New System.Drawing.Size(212, 20)
        Me.txtComment1.TabIndex = 122
        Me.txtComment1.Tag = "Comment1"
        '
        'lblComment2
        '
        Me.lblComment2.Location = New System.Drawing.Point(164, 356)
        Me.lblComment2.Name = "lblComment2"
        Me.lblComment2.Size = New System.Drawing.Size(56, 23)
        Me.lblComment2.TabIndex = 0
        Me.lblComment2.Text = "Comment"
        Me.lblComment2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblComment1
        '
        Me.lblComment1.Location = New System.Drawing.Point(164, 384)
        Me.lblComment1.Name = "lblComment1"
        Me.lblComment1.Size = New System.Drawing.Size(56, 23)
        Me.lblComment1.TabIndex = 0
        Me.lblComment1.Text = "Comment"
        Me.lblComment1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTelephone2
        '
        Me.lblTelephone2.Location = New System.Drawing.Point(8, 384)
        Me.lblTelephone2.Name = "lblTelephone2"
        Me.lblTelephone2.Size = New System.Drawing.Size(68, 23)
        Me.lblTelephone2.TabIndex = 0
        Me.lblTelephone2.Text = "Telephone 2"
        Me.lblTelephone2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboClinicAssigned
        '
        Me.cboClinicAssigned.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClinicAssigned.Location = New System.Drawing.Point(132, 456)
        Me.cboClinicAssigned.Name = "cboClinicAssigned"
        Me.cboClinicAssigned.Size = New System.Drawing.Size(260, 21)
        Me.cboClinicAssigned.TabIndex = 128
        Me.cboClinicAssigned.Tag = "Clinic"
        '
        'cboStaffMember
        '
        Me.cboStaffMember.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStaffMember.Location = New System.Drawing.Point(132, 484)
        Me.cboStaffMember.Name = "cboStaffMember"
        Me.cboStaffMember.Size = New System.Drawing.Size(180, 21)
        Me.cboStaffMember.TabIndex = 129
        Me.cboStaffMember.Tag = "StaffMember"
        '
        'lblStaffMember
        '
        Me.lblStaffMember.Location = New System.Drawing.Point(44, 484)
        Me.lblStaffMember.Name = "lblStaffMember"
        Me.lblStaffMember.Size = New System.Drawing.Size(84, 23)
        Me.lblStaffMember.TabIndex = 0
        Me.lblStaffMember.Text = "Staff Member"
        Me.lblStaffMember.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblClinicAssigned
        '
        Me.lblClinicAssigned.Location = New System.Drawing.Point(44, 456)
        Me.lblClinicAssigned.Name = "lblClinicAssigned"
        Me.lblClinicAssigned.Size = New System.Drawing.Size(84, 23)
        Me.lblClinicAssigned.TabIndex = 0
        Me.lblClinicAssigned.Text = "Clinic Assigned"
        Me.lblClinicAssigned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpHouseholdLanguage
        '
        Me.grpHouseholdLanguage.Controls.Add(Me.cboCorrespondencePreference)
        Me.grpHouseholdLanguage.Controls.Add(Me.lblCorrespondencePreference)
        Me.grpHouseholdLanguage.Controls.Add(Me.chkNeedInterpreter)
        Me.grpHouseholdLanguage.Controls.Add(Me.chkLanguage2Spoken)
        Me.grpHouseholdLanguage.Controls.Add(Me.chkLanguage2Read)
        Me.grpHouseholdLanguage.Controls.Add(Me.chkLanguage1Spoken)
        Me.grpHouseholdLanguage.Controls.Add(Me.chkLanguage1Read)
        Me.grpHouseholdLanguage.Controls.Add(Me.cboLanguage2)
        Me.grpHouseholdLanguage.Controls.Add(Me.cboLanguage1)
        Me.grpHouseholdLanguage.Controls.Add(Me.lblLanguage2)
        Me.grpHouseholdLanguage.Controls.Add(Me.lblLanguage1)
        Me.grpHouseholdLanguage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHouseholdLanguage.Location = New System.Drawing.Point(400, 412)
        Me.grpHouseholdLanguage.Name = "grpHouseholdLanguage"
        Me.grpHouseholdLanguage.Size = New System.Drawing.Size(356, 112)
        Me.grpHouseholdLanguage.TabIndex = 130
        Me.grpHouseholdLanguage.TabStop = False
        Me.grpHouseholdLanguage.Text = "Household Language(s)"
        '
        'cboCorrespondencePreference
        '
        Me.cboCorrespondencePreference.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCorrespondencePreference.Location = New System.Drawing.Point(276, 20)
        Me.cboCorrespondencePreference.Name = "cboCorrespondencePreference"
        Me.cboCorrespondencePreference.Size = New System.Drawing.Size(68, 21)
        Me.cboCorrespondencePreference.TabIndex = 132
        Me.cboCorrespondencePreference.Tag = "CorrespondencePreference"
        '
        'lblCorrespondencePreference
        '
        Me.lblCorrespondencePreference.Location = New System.Drawing.Point(124, 20)
        Me.lblCorrespondencePreference.Name = "lblCorrespondencePreference"
        Me.lblCorrespondencePreference.Size = New System.Drawing.Size(148, 23)
        Me.lblCorrespondencePreference.TabIndex = 0
        Me.lblCorrespondencePreference.Text = "Correspondence Preference"
        Me.lblCorrespondencePreference.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkNeedInterpreter
        '
        Me.chkNeedInterpreter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNeedInterpreter.Location = New System.Drawing.Point(16, 20)
        Me.chkNeedInterpreter.Name = "chkNeedInterpreter"
        Me.chkNeedInterpreter.Size = New System.Drawing.Size(100, 24)
        Me.chkNeedInterpreter.TabIndex = 131
        Me.chkNeedInterpreter.Tag = "NeedInterpreter"
        Me.chkNeedInterpreter.Text = "Need Interpreter"
        '
        'chkLanguage2Spoken
        '
        Me.chkLanguage2Spoken.Enabled = False
        Me.chkLanguage2Spoken.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLanguage2Spoken.Location = New System.Drawing.Point(276, 76)
        Me.chkLanguage2Spoken.Name = "chkLanguage2Spoken"
        Me.chkLanguage2Spoken.Size = New System.Drawing.Size(60, 24)
        Me.chkLanguage2Spoken.TabIndex = 138
        Me.chkLanguage2Spoken.Tag = "Language2Spoken"
        Me.chkLanguage2Spoken.Text = "Spoken"
        '
        'chkLanguage2Read
        '
        Me.chkLanguage2Read.Enabled = False
        Me.chkLanguage2Read.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLanguage2Read.Location = New System.Drawing.Point(224, 76)
        Me.chkLanguage2Read.Name = "chkLanguage2Read"
        Me.chkLanguage2Read.Size = New System.Drawing.Size(48, 24)
        Me.chkLanguage2Read.TabIndex = 137
        Me.chkLanguage2Read.Tag = "Language2Read"
        Me.chkLanguage2Read.Text = "Read"
        '
        'chkLanguage1Spoken
        '
        Me.chkLanguage1Spoken.Enabled = False
        Me.chkLanguage1Spoken.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLanguage1Spoken.Location = New System.Drawing.Point(276, 48)
        Me.chkLanguage1Spoken.Name = "chkLanguage1Spoken"
        Me.chkLanguage1Spoken.Size = New System.Drawing.Size(60, 24)
        Me.chkLanguage1Spoken.TabIndex = 135
        Me.chkLanguage1Spoken.Tag = "Language1Spoken"
        Me.chkLanguage1Spoken.Text = "Spoken"
        '
        'chkLanguage1Read
        '
        Me.chkLanguage1Read.Enabled = False
        Me.chkLanguage1Read.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLanguage1Read.Location = New System.Drawing.Point(224, 48)
        Me.chkLanguage1Read.Name = "chkLanguage1Read"
        Me.chkLanguage1Read.Size = New System.Drawing.Size(48, 24)
        Me.chkLanguage1Read.TabIndex = 134
        Me.chkLanguage1Read.Tag = "Language1Read"
        Me.chkLanguage1Read.Text = "Read"
        '
        'cboLanguage2
        '
        Me.cboLanguage2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLanguage2.Location = New System.Drawing.Point(84, 76)
        Me.cboLanguage2.Name = "cboLanguage2"
        Me.cboLanguage2.Size = New System.Drawing.Size(136, 21)
        Me.cboLanguage2.TabIndex = 136
        Me.cboLanguage2.Tag = "Language2"
        '
        'cboLanguage1
        '
        Me.cboLanguage1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLanguage1.Location = New System.Drawing.Point(84, 48)
        Me.cboLanguage1.Name = "cboLanguage1"
        Me.cboLanguage1.Size = New System.Drawing.Size(136, 21)
        Me.cboLanguage1.TabIndex = 133
        Me.cboLanguage1.Tag = "Language1"
        '
        'lblLanguage2
        '
        Me.lblLanguage2.Location = New System.Drawing.Point(16, 76)
        Me.lblLanguage2.Name = "lblLanguage2"
        Me.lblLanguage2.Size = New System.Drawing.Size(64, 23)
        Me.lblLanguage2.TabIndex = 0
        Me.lblLanguage2.Text = "Language2"
        Me.lblLanguage2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLanguage1
        '
        Me.lblLanguage1.Location = New System.Drawing.Point(16, 48)
        Me.lblLanguage1.Name = "lblLanguage1"
        Me.lblLanguage1.Size = New System.Drawing.Size(64, 23)
        Me.lblLanguage1.TabIndex = 0
        Me.lblLanguage1.Text = "Language1"
        Me.lblLanguage1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpIncomeCalculator
        '
        Me.grpIncomeCalculator.Controls.Add(Me.umeIncomeCalculator)
        Me.grpIncomeCalculator.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpIncomeCalculator.Location = New System.Drawing.Point(644, 352)
        Me.grpIncomeCalculator.Name = "grpIncomeCalculator"
        Me.grpIncomeCalculator.Size = New System.Drawing.Size(112, 52)
        Me.grpIncomeCalculator.TabIndex = 126
        Me.grpIncomeCalculator.TabStop = False
        Me.grpIncomeCalculator.Text = "Income Calculator"
        '
        'umeIncomeCalculator
        '
        appearance22.ImageHAlign = Infragistics.Win.HAlign.Center
        appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.umeIncomeCalculator.Appearance = appearance22
        Me.umeIncomeCalculator.Location = New System.Drawing.Point(40, 16)
        Me.umeIncomeCalculator.Name = "umeIncomeCalculator"
        Me.umeIncomeCalculator.Size = New System.Drawing.Size(28, 28)
        Me.umeIncomeCalculator.TabIndex = 126
        '
        'lblResidenceState
        '
        Me.lblResidenceState.Location = New System.Drawing.Point(300, 67)
        Me.lblResidenceState.Name = "lblResidenceState"
        Me.lblResidenceState.Size = New System.Drawing.Size(32, 23)
        Me.lblResidenceState.TabIndex = 0
        Me.lblResidenceState.Text = "State"
        Me.lblResidenceState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccDateOfBirth
        '
        Me.uccDateOfBirth.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateOfBirth.DateButtons.Add(DateButton1)
        Me.uccDateOfBirth.Format = "MM/dd/yyyy"
        Me.uccDateOfBirth.Location = New System.Drawing.Point(616, 12)
        Me.uccDateOfBirth.Name = "uccDateOfBirth"
        Me.uccDateOfBirth.NonAutoSizeHeight = 24
        Me.uccDateOfBirth.NullDateLabel = String.Empty
        Me.uccDateOfBirth.Size = New System.Drawing.Size(88, 21)
        Me.uccDateOfBirth.TabIndex = 4
        Me.uccDateOfBirth.Tag = "DateOfBirth"
        Me.uccDateOfBirth.Value = Nothing
        '
        'umeResidenceZip
        '
        Me.umeResidenceZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeResidenceZip.InputMask = "#####-9999"
        Me.umeResidenceZip.Location = New System.Drawing.Point(422, 68)
        Me.umeResidenceZip.Name = "umeResidenceZip"
        Me.umeResidenceZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeResidenceZip.Size = New System.Drawing.Size(74, 20)
        Me.umeResidenceZip.TabIndex = 9
        Me.umeResidenceZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeResidenceZip.Tag = "ResidenceZip"
        Me.umeResidenceZip.Text = "-"
        '
        'umeResidenceState
        '
        Me.umeResidenceState.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeResidenceState.InputMask = ">AA"
        Me.umeResidenceState.Location = New System.Drawing.Point(337, 68)
        Me.umeResidenceState.Name = "umeResidenceState"
        Me.umeResidenceState.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeResidenceState.Size = New System.Drawing.Size(28, 20)
        Me.umeResidenceState.TabIndex = 8
        Me.umeResidenceState.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeResidenceState.Tag = "ResidenceState"
        '
        'umeTelephone1
        '
        Me.umeTelephone1.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeTelephone1.InputMask = "999-999-9999"
        Me.umeTelephone1.Location = New System.Drawing.Point(80, 358)
        Me.umeTelephone1.Name = "umeTelephone1"
        Me.umeTelephone1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTelephone1.Size = New System.Drawing.Size(80, 20)
        Me.umeTelephone1.TabIndex = 121
        Me.umeTelephone1.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeTelephone1.Tag = "Telephone1"
        Me.umeTelephone1.Text = "--"
        '
        'umeTelephone2
        '
        Me.umeTelephone2.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeTelephone2.InputMask = "999-999-9999"
        Me.umeTelephone2.Location = New System.Drawing.Point(80, 384)
        Me.umeTelephone2.Name = "umeTelephone2"
        Me.umeTelephone2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTelephone2.Size = New System.Drawing.Size(80, 20)
        Me.umeTelephone2.TabIndex = 123
        Me.umeTelephone2.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeTelephone2.Tag = "Telephone2"
        Me.umeTelephone2.Text = "--"
        '
        'btnRaceEthnicity
        '
        Me.btnRaceEthnicity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRaceEthnicity.Location = New System.Drawing.Point(550, 368)
        Me.btnRaceEthnicity.Name = "btnRaceEthnicity"
        Me.btnRaceEthnicity.Size = New System.Drawing.Size(88, 31)
        Me.btnRaceEthnicity.TabIndex = 126
        Me.btnRaceEthnicity.Tag = "RaceEthnicity"
        Me.btnRaceEthnicity.Text = "Race/Ethnicity"
        '
        'ucboHeardAboutWIC
        '
        Me.ucboHeardAboutWIC.AutoSize = False
        Me.ucboHeardAboutWIC.CheckedListSettings.CheckStateMember = ""
        Me.ucboHeardAboutWIC.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance23.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance23.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboHeardAboutWIC.DisplayLayout.Override.HotTrackRowAppearance = Appearance23
        Me.ucboHeardAboutWIC.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboHeardAboutWIC.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboHeardAboutWIC.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboHeardAboutWIC.Location = New System.Drawing.Point(132, 428)
        Me.ucboHeardAboutWIC.Name = "ucboHeardAboutWIC"
        Me.ucboHeardAboutWIC.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboHeardAboutWIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboHeardAboutWIC.Size = New System.Drawing.Size(164, 22)
        Me.ucboHeardAboutWIC.TabIndex = 127
        Me.ucboHeardAboutWIC.Tag = "HowWic"
        '
        'btnInitialContact
        '
        Me.btnInitialContact.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnInitialContact.Location = New System.Drawing.Point(453, 368)
        Me.btnInitialContact.Name = "btnInitialContact"
        Me.btnInitialContact.Size = New System.Drawing.Size(88, 31)
        Me.btnInitialContact.TabIndex = 125
        Me.btnInitialContact.Tag = "InitialContact"
        Me.btnInitialContact.Text = "Initial Contact"
        '
        'grpAuthorizedRepresentative
        '
        Me.grpAuthorizedRepresentative.Controls.Add(Me.ucboRegisterToVote)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.lblRegisterToVote)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.ucboEducationLevel)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.lblEduLevel)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.ucboMaritalStatus)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.lblMaritalStatus)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.ucboRelationshipRepresentative)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.UltraLabel3)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.txtAuthRepMI)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.txtAuthRepFirst)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.lblAuthRepMI)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.lblAuthRepFirst)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.lblAuthRepLast)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.txtAuthRepLast)
        Me.grpAuthorizedRepresentative.Location = New System.Drawing.Point(8, 132)
        Me.grpAuthorizedRepresentative.Name = "grpAuthorizedRepresentative"
        Me.grpAuthorizedRepresentative.Size = New System.Drawing.Size(748, 132)
        Me.grpAuthorizedRepresentative.TabIndex = 12
        Me.grpAuthorizedRepresentative.TabStop = False
        Me.grpAuthorizedRepresentative.Text = "Authorized Representative"
        '
        'ucboRegisterToVote
        '
        Me.ucboRegisterToVote.AutoSize = False
        Me.ucboRegisterToVote.CheckedListSettings.CheckStateMember = ""
        Me.ucboRegisterToVote.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance24.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance24.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboRegisterToVote.DisplayLayout.Override.HotTrackRowAppearance = Appearance24
        Me.ucboRegisterToVote.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboRegisterToVote.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboRegisterToVote.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboRegisterToVote.Location = New System.Drawing.Point(539, 102)
        Me.ucboRegisterToVote.Name = "ucboRegisterToVote"
        Me.ucboRegisterToVote.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboRegisterToVote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboRegisterToVote.Size = New System.Drawing.Size(200, 21)
        Me.ucboRegisterToVote.TabIndex = 19
        Me.ucboRegisterToVote.Tag = "AuthRepRegisterToVote"
        '
        'lblRegisterToVote
        '
        Me.lblRegisterToVote.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRegisterToVote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRegisterToVote.Location = New System.Drawing.Point(449, 105)
        Me.lblRegisterToVote.Name = "lblRegisterToVote"
        Me.lblRegisterToVote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRegisterToVote.Size = New System.Drawing.Size(86, 18)
        Me.lblRegisterToVote.TabIndex = ReportParameterCount
        Me.lblRegisterToVote.Text = "Register to Vote"
        '
        'ucboEducationLevel
        '
        Me.ucboEducationLevel.AutoSize = False
        Me.ucboEducationLevel.CheckedListSettings.CheckStateMember = ""
        Me.ucboEducationLevel.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance25.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance25.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboEducationLevel.DisplayLayout.Override.HotTrackRowAppearance = Appearance25
        Me.ucboEducationLevel.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboEducationLevel.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboEducationLevel.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboEducationLevel.Location = New System.Drawing.Point(95, 104)
        Me.ucboEducationLevel.Name = "ucboEducationLevel"
        Me.ucboEducationLevel.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboEducationLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboEducationLevel.Size = New System.Drawing.Size(343, 21)
        Me.ucboEducationLevel.TabIndex = 18
        Me.ucboEducationLevel.Tag = "EduLevel"
        '
        'lblEduLevel
        '
        Me.lblEduLevel.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEduLevel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEduLevel.Location = New System.Drawing.Point(7, 106)
        Me.lblEduLevel.Name = "lblEduLevel"
        Me.lblEduLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEduLevel.Size = New System.Drawing.Size(85, 18)
        Me.lblEduLevel.TabIndex = 23
        Me.lblEduLevel.Text = "Education Level"
        '
        'ucboMaritalStatus
        '
        Me.ucboMaritalStatus.AutoSize = False
        Me.ucboMaritalStatus.CheckedListSettings.CheckStateMember = ""
        Me.ucboMaritalStatus.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance26.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance26.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboMaritalStatus.DisplayLayout.Override.HotTrackRowAppearance = Appearance26
        Me.ucboMaritalStatus.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboMaritalStatus.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboMaritalStatus.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboMaritalStatus.Location = New System.Drawing.Point(95, 75)
        Me.ucboMaritalStatus.Name = "ucboMaritalStatus"
        Me.ucboMaritalStatus.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboMaritalStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboMaritalStatus.Size = New System.Drawing.Size(343, 21)
        Me.ucboMaritalStatus.TabIndex = 17
        Me.ucboMaritalStatus.Tag = "MaritalStatus"
        '
        'lblMaritalStatus
        '
        Me.lblMaritalStatus.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMaritalStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMaritalStatus.Location = New System.Drawing.Point(19, 78)
        Me.lblMaritalStatus.Name = "lblMaritalStatus"
        Me.lblMaritalStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMaritalStatus.Size = New System.Drawing.Size(73, 18)
        Me.lblMaritalStatus.TabIndex = 21
        Me.lblMaritalStatus.Text = "Marital Status"
        '
        'ucboRelationshipRepresentative
        '
        Me.ucboRelationshipRepresentative.AutoSize = False
        Me.ucboRelationshipRepresentative.CheckedListSettings.CheckStateMember = ""
        Me.ucboRelationshipRepresentative.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance27.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance27.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboRelationshipRepresentative.DisplayLayout.Override.HotTrackRowAppearance = Appearance27
        Me.ucboRelationshipRepresentative.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboRelationshipRepresentative.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboRelationshipRepresentative.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboRelationshipRepresentative.Location = New System.Drawing.Point(95, 45)
        Me.ucboRelationshipRepresentative.Name = "ucboRelationshipRepresentative"
        Me.ucboRelationshipRepresentative.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboRelationshipRepresentative.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboRelationshipRepresentative.Size = New System.Drawing.Size(271, 21)
        Me.ucboRelationshipRepresentative.TabIndex = 16
        Me.ucboRelationshipRepresentative.Tag = "AuthRepRelationship"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel3.Location = New System.Drawing.Point(24, 49)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel3.Size = New System.Drawing.Size(68, 18)
        Me.UltraLabel3.TabIndex = 18
        Me.UltraLabel3.Text = "Relationship"
        '
        'txtAuthRepMI
        '
        Me.txtAuthRepMI.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAuthRepMI.Location = New System.Drawing.Point(647, 20)
        Me.txtAuthRepMI.MaxLength = 1
        Me.txtAuthRepMI.Name = "txtAuthRepMI"
        Me.txtAuthRepMI.Size = New System.Drawing.Size(20, 20)
        Me.txtAuthRepMI.TabIndex = 15
        '
        'txtAuthRepFirst
        '
        Me.txtAuthRepFirst.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAuthRepFirst.Location = New System.Drawing.Point(440, 20)
        Me.txtAuthRepFirst.MaxLength = 20
        Me.txtAuthRepFirst.Name = "txtAuthRepFirst"
        Me.txtAuthRepFirst.Size = New System.Drawing.Size(182, 20)
        Me.txtAuthRepFirst.TabIndex = 14
        Me.txtAuthRepFirst.Tag = "AuthRepFirst"
        '
        'lblAuthRepMI
        '
        Me.lblAuthRepMI.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAuthRepMI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAuthRepMI.Location = New System.Drawing.Point(628, 21)
        Me.lblAuthRepMI.Name = "lblAuthRepMI"
        Me.lblAuthRepMI.Size = New System.Drawing.Size(17, 23)
        Me.lblAuthRepMI.TabIndex = 16
        Me.lblAuthRepMI.Text = "MI"
        '
        'lblAuthRepFirst
        '
        Me.lblAuthRepFirst.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAuthRepFirst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAuthRepFirst.Location = New System.Drawing.Point(372, 20)
        Me.lblAuthRepFirst.Name = "lblAuthRepFirst"
        Me.lblAuthRepFirst.Size = New System.Drawing.Size(65, 18)
        Me.lblAuthRepFirst.TabIndex = 15
        Me.lblAuthRepFirst.Text = "First Name"
        '
        'lblAuthRepLast
        '
        Me.lblAuthRepLast.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAuthRepLast.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAuthRepLast.Location = New System.Drawing.Point(31, 20)
        Me.lblAuthRepLast.Name = "lblAuthRepLast"
        Me.lblAuthRepLast.Size = New System.Drawing.Size(60, 18)
        Me.lblAuthRepLast.TabIndex = 12
        Me.lblAuthRepLast.Text = "Last Name"
        '
        'txtAuthRepLast
        '
        Me.txtAuthRepLast.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAuthRepLast.Location = New System.Drawing.Point(95, 18)
        Me.txtAuthRepLast.MaxLength = ReportParameterCount
        Me.txtAuthRepLast.Name = "txtAuthRepLast"
        Me.txtAuthRepLast.Size = New System.Drawing.Size(271, 20)
        Me.txtAuthRepLast.TabIndex = 13
        Me.txtAuthRepLast.Tag = "AuthRepLast"
        '
        'frmPrescreenApplicant
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(762, 612)
        Me.Controls.Add(Me.grpAuthorizedRepresentative)
        Me.Controls.Add(Me.btnInitialContact)
        Me.Controls.Add(Me.ucboHeardAboutWIC)
        Me.Controls.Add(Me.btnRaceEthnicity)
        Me.Controls.Add(Me.umeTelephone2)
        Me.Controls.Add(Me.umeTelephone1)
        Me.Controls.Add(Me.umeResidenceState)
        Me.Controls.Add(Me.umeResidenceZip)
        Me.Controls.Add(Me.uccDateOfBirth)
        Me.Controls.Add(Me.lblResidenceState)
        Me.Controls.Add(Me.grpIncomeCalculator)
        Me.Controls.Add(Me.grpHouseholdLanguage)
        Me.Controls.Add(Me.cboClinicAssigned)
        Me.Controls.Add(Me.cboStaffMember)
        Me.Controls.Add(Me.lblStaffMember)
        Me.Controls.Add(Me.lblClinicAssigned)
        Me.Controls.Add(Me.txtComment2)
        Me.Controls.Add(Me.txtComment1)
        Me.Controls.Add(Me.txtResidenceAddress)
        Me.Controls.Add(Me.txtMiddleInitial)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.lblTelephone1)
        Me.Controls.Add(Me.lblComment2)
        Me.Controls.Add(Me.lblComment1)
        Me.Controls.Add(Me.lblTelephone2)
        Me.Controls.Add(Me.grpMailAddr)
        Me.Controls.Add(Me.cboGender)
        Me.Controls.Add(Me.lblGender)
        Me.Controls.Add(Me.lblDateOfBirth)
        Me.Controls.Add(Me.cboWICCategory)
        Me.Controls.Add(Me.lblWicCategory)
        Me.Controls.Add(Me.cboResidenceCity)
        Me.Controls.Add(Me.cboResidenceCounty)
        Me.Controls.Add(Me.lblCounty)
        Me.Controls.Add(Me.lblResidenceZip)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblMI)
        Me.Controls.Add(Me.lblFirstName)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.lblResidenceAddr)
        Me.Controls.Add(Me.lblAppDatTimeValue)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblAppDateTime)
        Me.Controls.Add(Me.chkScheduleAppt)
        Me.Controls.Add(Me.grpOnCompletion)
        Me.Controls.Add(Me.lblHeardaboutWIC)
        Me.Controls.Add(Me.grpCertInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Applicant_Prescreening_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrescreenApplicant"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Applicant Prescreening"
        Me.grpCertInfo.ResumeLayout(False)
        Me.grpCertInfo.PerformLayout()
        CType(Me.uccVOCCertEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOnCompletion.ResumeLayout(False)
        Me.grpMailAddr.ResumeLayout(False)
        Me.grpMailAddr.PerformLayout()
        Me.grpHouseholdLanguage.ResumeLayout(False)
        Me.grpIncomeCalculator.ResumeLayout(False)
        CType(Me.uccDateOfBirth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboHeardAboutWIC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAuthorizedRepresentative.ResumeLayout(False)
        Me.grpAuthorizedRepresentative.PerformLayout()
        CType(Me.ucboRegisterToVote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboEducationLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboMaritalStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboRelationshipRepresentative, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
