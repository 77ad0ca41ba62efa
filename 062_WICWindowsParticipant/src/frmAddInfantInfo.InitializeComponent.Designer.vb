Partial Class frmAddInfantInfo
	Inherits DRALENIA.BPDS.Windows.Forms.Form

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddInfantInfo))
		Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
		Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
		Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim DateButton4 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
		Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim DateButton5 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
		Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Me.grpBreastFeedingInfo = New WIC.Windows.Common.GroupBox(Me.components)
		Me.lblDateSolidsIntroduced = New System.Windows.Forms.Label
		Me.lblBreastfeedBeganDate = New System.Windows.Forms.Label
		Me.uccDateSolidsIntroduced = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo
		Me.uccBreastfeedingBeganDate = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo
		Me.lstBreastfeedReasonStopped = New System.Windows.Forms.ListBox
		Me.uccDateOfSupplementalFeeding = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo
		Me.uccBreastfeedingEndDate = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo
		Me.uccBreastfeedingVerifiedDate = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo
		Me.cboBreastfeedAmount = New System.Windows.Forms.ComboBox
		Me.lblBreastfeedingVerifiedDate = New System.Windows.Forms.Label
		Me.grpEverBreastFed = New WIC.Windows.Common.GroupBox(Me.components)
		Me.radEverBreastFedUnknown = New System.Windows.Forms.RadioButton
		Me.radEverBreastFedNo = New System.Windows.Forms.RadioButton
		Me.radEverBreastFedYes = New System.Windows.Forms.RadioButton
		Me.chkBreastfeedingNow = New System.Windows.Forms.CheckBox
		Me.lblBreastfeedReasonStopped = New System.Windows.Forms.Label
		Me.lblBreastfeedEndDate = New System.Windows.Forms.Label
		Me.lblBreastfeedAmount = New System.Windows.Forms.Label
		Me.lblDateOfSupplementalFeeding = New System.Windows.Forms.Label
		Me.grpBirthInfo = New WIC.Windows.Common.GroupBox(Me.components)
		Me.umeBirthWeightOzs = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
		Me.umeBirthWeightLbs = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
		Me.umeBirthHeight8ths = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
		Me.lblEighth = New System.Windows.Forms.Label
		Me.lblIn = New System.Windows.Forms.Label
		Me.lblOzs = New System.Windows.Forms.Label
		Me.lblLbs = New System.Windows.Forms.Label
		Me.cboGender = New System.Windows.Forms.ComboBox
		Me.lblGender = New System.Windows.Forms.Label
		Me.lblHeight = New System.Windows.Forms.Label
		Me.lblWeight = New System.Windows.Forms.Label
		Me.umeBirthHeightIn = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
		Me.chkInfantOnWIC = New System.Windows.Forms.CheckBox
		Me.grpStateWICInfo = New WIC.Windows.Common.GroupBox(Me.components)
		Me.btnLinkedParticipant = New System.Windows.Forms.Button
		Me.lblStateWICNMVal = New System.Windows.Forms.Label
		Me.lblStateWICIDVal = New System.Windows.Forms.Label
		Me.lblStateWICIDText = New System.Windows.Forms.Label
		Me.lblStateWICNMText = New System.Windows.Forms.Label
		Me.lblInfantStatusAtBirth = New System.Windows.Forms.Label
		Me.cboInfantStatusAtBirth = New System.Windows.Forms.ComboBox
		Me.btnCancel = New System.Windows.Forms.Button
		Me.btnOK = New System.Windows.Forms.Button
		Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
		Me.chkInfantInFosterCare = New System.Windows.Forms.CheckBox
		Me.grpBreastFeedingInfo.SuspendLayout()
		CType(Me.uccDateSolidsIntroduced, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.uccBreastfeedingBeganDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.uccDateOfSupplementalFeeding, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.uccBreastfeedingEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.uccBreastfeedingVerifiedDate, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.grpEverBreastFed.SuspendLayout()
		Me.grpBirthInfo.SuspendLayout()
		Me.grpStateWICInfo.SuspendLayout()
		Me.SuspendLayout()
		'
		'grpBreastFeedingInfo
		'
		Me.grpBreastFeedingInfo.Controls.Add(Me.lblDateSolidsIntroduced)
		Me.grpBreastFeedingInfo.Controls.Add(Me.lblBreastfeedBeganDate)
		Me.grpBreastFeedingInfo.Controls.Add(Me.uccDateSolidsIntroduced)
		Me.grpBreastFeedingInfo.Controls.Add(Me.uccBreastfeedingBeganDate)
		Me.grpBreastFeedingInfo.Controls.Add(Me.lstBreastfeedReasonStopped)
		Me.grpBreastFeedingInfo.Controls.Add(Me.uccDateOfSupplementalFeeding)
		Me.grpBreastFeedingInfo.Controls.Add(Me.uccBreastfeedingEndDate)
		Me.grpBreastFeedingInfo.Controls.Add(Me.uccBreastfeedingVerifiedDate)
		Me.grpBreastFeedingInfo.Controls.Add(Me.cboBreastfeedAmount)
		Me.grpBreastFeedingInfo.Controls.Add(Me.lblBreastfeedingVerifiedDate)
		Me.grpBreastFeedingInfo.Controls.Add(Me.grpEverBreastFed)
		Me.grpBreastFeedingInfo.Controls.Add(Me.chkBreastfeedingNow)
		Me.grpBreastFeedingInfo.Controls.Add(Me.lblBreastfeedReasonStopped)
		Me.grpBreastFeedingInfo.Controls.Add(Me.lblBreastfeedEndDate)
		Me.grpBreastFeedingInfo.Controls.Add(Me.lblBreastfeedAmount)
		Me.grpBreastFeedingInfo.Controls.Add(Me.lblDateOfSupplementalFeeding)
		Me.grpBreastFeedingInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.grpBreastFeedingInfo.Location = New System.Drawing.Point(8, 196)
		Me.grpBreastFeedingInfo.Name = "grpBreastFeedingInfo"
		Me.grpBreastFeedingInfo.Size = New System.Drawing.Size(756, 172)
		Me.grpBreastFeedingInfo.TabIndex = 6
		Me.grpBreastFeedingInfo.TabStop = False
		Me.grpBreastFeedingInfo.Text = "Breastfeeding Information"
		'
		'lblDateSolidsIntroduced
		'
		Me.lblDateSolidsIntroduced.Location = New System.Drawing.Point(476, 139)
		Me.lblDateSolidsIntroduced.Name = "lblDateSolidsIntroduced"
		Me.lblDateSolidsIntroduced.Size = New System.Drawing.Size(168, 16)
		Me.lblDateSolidsIntroduced.TabIndex = 29
		Me.lblDateSolidsIntroduced.Text = "Date Solids Were Introduced"
		Me.lblDateSolidsIntroduced.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblBreastfeedBeganDate
		'
		Me.lblBreastfeedBeganDate.Location = New System.Drawing.Point(496, 55)
		Me.lblBreastfeedBeganDate.Name = "lblBreastfeedBeganDate"
		Me.lblBreastfeedBeganDate.Size = New System.Drawing.Size(148, 16)
		Me.lblBreastfeedBeganDate.TabIndex = 28
		Me.lblBreastfeedBeganDate.Text = "Date Breastfeeding Began"
		Me.lblBreastfeedBeganDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'uccDateSolidsIntroduced
		'
		Appearance1.ForeColorDisabled = System.Drawing.SystemColors.InactiveCaptionText
		Me.uccDateSolidsIntroduced.Appearance = Appearance1
		Me.uccDateSolidsIntroduced.BackColor = System.Drawing.SystemColors.Window
		Me.uccDateSolidsIntroduced.DateButtons.Add(DateButton1)
		Me.uccDateSolidsIntroduced.Format = "MM/dd/yyyy"
		Me.uccDateSolidsIntroduced.Location = New System.Drawing.Point(652, 136)
		Me.uccDateSolidsIntroduced.Name = "uccDateSolidsIntroduced"
		Me.uccDateSolidsIntroduced.NonAutoSizeHeight = 24
		Me.uccDateSolidsIntroduced.NullDateLabel = ""
		Me.uccDateSolidsIntroduced.Size = New System.Drawing.Size(88, 21)
		Me.uccDateSolidsIntroduced.TabIndex = 8
		Me.uccDateSolidsIntroduced.Tag = "DateSolidsIntroduced"
		Me.uccDateSolidsIntroduced.Value = resources.GetObject("uccDateSolidsIntroduced.Value")
		'
		'uccBreastfeedingBeganDate
		'
		Appearance2.ForeColorDisabled = System.Drawing.SystemColors.InactiveCaptionText
		Me.uccBreastfeedingBeganDate.Appearance = Appearance2
		Me.uccBreastfeedingBeganDate.BackColor = System.Drawing.SystemColors.Window
		Me.uccBreastfeedingBeganDate.DateButtons.Add(DateButton2)
		Me.uccBreastfeedingBeganDate.Format = "MM/dd/yyyy"
		Me.uccBreastfeedingBeganDate.Location = New System.Drawing.Point(652, 52)
		Me.uccBreastfeedingBeganDate.Name = "uccBreastfeedingBeganDate"
		Me.uccBreastfeedingBeganDate.NonAutoSizeHeight = 24
		Me.uccBreastfeedingBeganDate.NullDateLabel = ""
		Me.uccBreastfeedingBeganDate.Size = New System.Drawing.Size(88, 21)
		Me.uccBreastfeedingBeganDate.TabIndex = 5
		Me.uccBreastfeedingBeganDate.Tag = "BreastfeedingBeganDate"
		Me.uccBreastfeedingBeganDate.Value = resources.GetObject("uccBreastfeedingBeganDate.Value")
		'
		'lstBreastfeedReasonStopped
		'
		Me.lstBreastfeedReasonStopped.Enabled = False
		Me.lstBreastfeedReasonStopped.Location = New System.Drawing.Point(148, 106)
		Me.lstBreastfeedReasonStopped.Name = "lstBreastfeedReasonStopped"
		Me.lstBreastfeedReasonStopped.ScrollAlwaysVisible = True
		Me.lstBreastfeedReasonStopped.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
		Me.lstBreastfeedReasonStopped.Size = New System.Drawing.Size(296, 56)
		Me.lstBreastfeedReasonStopped.TabIndex = 3
		Me.lstBreastfeedReasonStopped.Tag = "BreastfeedReasonStopped"
		'
		'uccDateOfSupplementalFeeding
		'
		Appearance3.ForeColorDisabled = System.Drawing.SystemColors.InactiveCaptionText
		Me.uccDateOfSupplementalFeeding.Appearance = Appearance3
		Me.uccDateOfSupplementalFeeding.BackColor = System.Drawing.SystemColors.Window
		Me.uccDateOfSupplementalFeeding.DateButtons.Add(DateButton3)
		Me.uccDateOfSupplementalFeeding.Format = "MM/dd/yyyy"
		Me.uccDateOfSupplementalFeeding.Location = New System.Drawing.Point(652, 108)
		Me.uccDateOfSupplementalFeeding.Name = "uccDateOfSupplementalFeeding"
		Me.uccDateOfSupplementalFeeding.NonAutoSizeHeight = 24
		Me.uccDateOfSupplementalFeeding.NullDateLabel = ""
		Me.uccDateOfSupplementalFeeding.Size = New System.Drawing.Size(88, 21)
		Me.uccDateOfSupplementalFeeding.TabIndex = 7
		Me.uccDateOfSupplementalFeeding.Tag = "DateOfSupplementalFeeding"
		Me.uccDateOfSupplementalFeeding.Value = resources.GetObject("uccDateOfSupplementalFeeding.Value")
		'
		'uccBreastfeedingEndDate
		'
		Appearance4.ForeColorDisabled = System.Drawing.SystemColors.InactiveCaptionText
		Me.uccBreastfeedingEndDate.Appearance = Appearance4
		Me.uccBreastfeedingEndDate.BackColor = System.Drawing.SystemColors.Window
		Me.uccBreastfeedingEndDate.DateButtons.Add(DateButton4)
		Me.uccBreastfeedingEndDate.Format = "MM/dd/yyyy"
		Me.uccBreastfeedingEndDate.Location = New System.Drawing.Point(652, 79)
		Me.uccBreastfeedingEndDate.Name = "uccBreastfeedingEndDate"
		Me.uccBreastfeedingEndDate.NonAutoSizeHeight = 24
		Me.uccBreastfeedingEndDate.NullDateLabel = ""
		Me.uccBreastfeedingEndDate.Size = New System.Drawing.Size(88, 21)
		Me.uccBreastfeedingEndDate.TabIndex = 6
		Me.uccBreastfeedingEndDate.Tag = "BreastfeedingEndDate"
		Me.uccBreastfeedingEndDate.Value = resources.GetObject("uccBreastfeedingEndDate.Value")
		'
		'uccBreastfeedingVerifiedDate
		'
		Appearance5.ForeColorDisabled = System.Drawing.SystemColors.InactiveCaptionText
		Me.uccBreastfeedingVerifiedDate.Appearance = Appearance5
		Me.uccBreastfeedingVerifiedDate.BackColor = System.Drawing.SystemColors.Window
		Me.uccBreastfeedingVerifiedDate.DateButtons.Add(DateButton5)
		Me.uccBreastfeedingVerifiedDate.Format = "MM/dd/yyyy"
		Me.uccBreastfeedingVerifiedDate.Location = New System.Drawing.Point(652, 24)
		Me.uccBreastfeedingVerifiedDate.Name = "uccBreastfeedingVerifiedDate"
		Me.uccBreastfeedingVerifiedDate.NonAutoSizeHeight = 24
		Me.uccBreastfeedingVerifiedDate.NullDateLabel = ""
		Me.uccBreastfeedingVerifiedDate.Size = New System.Drawing.Size(88, 21)
		Me.uccBreastfeedingVerifiedDate.TabIndex = 4
		Me.uccBreastfeedingVerifiedDate.Tag = "BreastfeedingVerifiedDate"
		Me.uccBreastfeedingVerifiedDate.Value = resources.GetObject("uccBreastfeedingVerifiedDate.Value")
		'
		'cboBreastfeedAmount
		'
		Me.cboBreastfeedAmount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboBreastfeedAmount.Enabled = False
		Me.cboBreastfeedAmount.Location = New System.Drawing.Point(148, 78)
		Me.cboBreastfeedAmount.Name = "cboBreastfeedAmount"
		Me.cboBreastfeedAmount.Size = New System.Drawing.Size(216, 21)
		Me.cboBreastfeedAmount.TabIndex = 2
		Me.cboBreastfeedAmount.Tag = "BreastfeedingAmount"
		'
		'lblBreastfeedingVerifiedDate
		'
		Me.lblBreastfeedingVerifiedDate.Location = New System.Drawing.Point(496, 27)
		Me.lblBreastfeedingVerifiedDate.Name = "lblBreastfeedingVerifiedDate"
		Me.lblBreastfeedingVerifiedDate.Size = New System.Drawing.Size(148, 16)
		Me.lblBreastfeedingVerifiedDate.TabIndex = 11
		Me.lblBreastfeedingVerifiedDate.Text = "Date Breastfeeding Verified"
		Me.lblBreastfeedingVerifiedDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'grpEverBreastFed
		'
		Me.grpEverBreastFed.Controls.Add(Me.radEverBreastFedUnknown)
		Me.grpEverBreastFed.Controls.Add(Me.radEverBreastFedNo)
		Me.grpEverBreastFed.Controls.Add(Me.radEverBreastFedYes)
		Me.grpEverBreastFed.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.grpEverBreastFed.Location = New System.Drawing.Point(8, 24)
		Me.grpEverBreastFed.Name = "grpEverBreastFed"
		Me.grpEverBreastFed.Size = New System.Drawing.Size(240, 48)
		Me.grpEverBreastFed.TabIndex = 0
		Me.grpEverBreastFed.TabStop = False
		Me.grpEverBreastFed.Tag = "EverBreastFed"
		Me.grpEverBreastFed.Text = "Ever Breastfed"
		'
		'radEverBreastFedUnknown
		'
		Me.radEverBreastFedUnknown.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.radEverBreastFedUnknown.Location = New System.Drawing.Point(168, 16)
		Me.radEverBreastFedUnknown.Name = "radEverBreastFedUnknown"
		Me.radEverBreastFedUnknown.Size = New System.Drawing.Size(68, 24)
		Me.radEverBreastFedUnknown.TabIndex = 2
		Me.radEverBreastFedUnknown.Text = "Unknown"
		'
		'radEverBreastFedNo
		'
		Me.radEverBreastFedNo.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.radEverBreastFedNo.Location = New System.Drawing.Point(88, 16)
		Me.radEverBreastFedNo.Name = "radEverBreastFedNo"
		Me.radEverBreastFedNo.Size = New System.Drawing.Size(64, 24)
		Me.radEverBreastFedNo.TabIndex = 1
		Me.radEverBreastFedNo.Text = "No"
		'
		'radEverBreastFedYes
		'
		Me.radEverBreastFedYes.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.radEverBreastFedYes.Location = New System.Drawing.Point(8, 16)
		Me.radEverBreastFedYes.Name = "radEverBreastFedYes"
		Me.radEverBreastFedYes.Size = New System.Drawing.Size(64, 24)
		Me.radEverBreastFedYes.TabIndex = 0
		Me.radEverBreastFedYes.Text = "Yes"
		'
		'chkBreastfeedingNow
		'
		Me.chkBreastfeedingNow.Enabled = False
		Me.chkBreastfeedingNow.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.chkBreastfeedingNow.Location = New System.Drawing.Point(300, 25)
		Me.chkBreastfeedingNow.Name = "chkBreastfeedingNow"
		Me.chkBreastfeedingNow.Size = New System.Drawing.Size(116, 16)
		Me.chkBreastfeedingNow.TabIndex = 1
		Me.chkBreastfeedingNow.Text = "Breastfeeding Now"
		'
		'lblBreastfeedReasonStopped
		'
		Me.lblBreastfeedReasonStopped.Location = New System.Drawing.Point(33, 106)
		Me.lblBreastfeedReasonStopped.Name = "lblBreastfeedReasonStopped"
		Me.lblBreastfeedReasonStopped.Size = New System.Drawing.Size(106, 16)
		Me.lblBreastfeedReasonStopped.TabIndex = 6
		Me.lblBreastfeedReasonStopped.Text = "Reason(s) Stopped"
		Me.lblBreastfeedReasonStopped.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblBreastfeedEndDate
		'
		Me.lblBreastfeedEndDate.Location = New System.Drawing.Point(500, 82)
		Me.lblBreastfeedEndDate.Name = "lblBreastfeedEndDate"
		Me.lblBreastfeedEndDate.Size = New System.Drawing.Size(144, 16)
		Me.lblBreastfeedEndDate.TabIndex = 4
		Me.lblBreastfeedEndDate.Text = "Date Breastfeeding Ended"
		Me.lblBreastfeedEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblBreastfeedAmount
		'
		Me.lblBreastfeedAmount.Location = New System.Drawing.Point(33, 80)
		Me.lblBreastfeedAmount.Name = "lblBreastfeedAmount"
		Me.lblBreastfeedAmount.Size = New System.Drawing.Size(118, 18)
		Me.lblBreastfeedAmount.TabIndex = 2
		Me.lblBreastfeedAmount.Text = "Breastfeeding Amount"
		Me.lblBreastfeedAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblDateOfSupplementalFeeding
		'
		Me.lblDateOfSupplementalFeeding.Location = New System.Drawing.Point(464, 110)
		Me.lblDateOfSupplementalFeeding.Name = "lblDateOfSupplementalFeeding"
		Me.lblDateOfSupplementalFeeding.Size = New System.Drawing.Size(180, 16)
		Me.lblDateOfSupplementalFeeding.TabIndex = 8
		Me.lblDateOfSupplementalFeeding.Text = "Date Supplemental Feeding Began"
		Me.lblDateOfSupplementalFeeding.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'grpBirthInfo
		'
		Me.grpBirthInfo.Controls.Add(Me.umeBirthWeightOzs)
		Me.grpBirthInfo.Controls.Add(Me.umeBirthWeightLbs)
		Me.grpBirthInfo.Controls.Add(Me.umeBirthHeight8ths)
		Me.grpBirthInfo.Controls.Add(Me.lblEighth)
		Me.grpBirthInfo.Controls.Add(Me.lblIn)
		Me.grpBirthInfo.Controls.Add(Me.lblOzs)
		Me.grpBirthInfo.Controls.Add(Me.lblLbs)
		Me.grpBirthInfo.Controls.Add(Me.cboGender)
		Me.grpBirthInfo.Controls.Add(Me.lblGender)
		Me.grpBirthInfo.Controls.Add(Me.lblHeight)
		Me.grpBirthInfo.Controls.Add(Me.lblWeight)
		Me.grpBirthInfo.Controls.Add(Me.umeBirthHeightIn)
		Me.grpBirthInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.grpBirthInfo.Location = New System.Drawing.Point(8, 128)
		Me.grpBirthInfo.Name = "grpBirthInfo"
		Me.grpBirthInfo.Size = New System.Drawing.Size(600, 56)
		Me.grpBirthInfo.TabIndex = 5
		Me.grpBirthInfo.TabStop = False
		Me.grpBirthInfo.Tag = "grpBirthInfo"
		Me.grpBirthInfo.Text = "Birth Information"
		'
		'umeBirthWeightOzs
		'
		Appearance8.ForeColorDisabled = System.Drawing.SystemColors.InactiveCaptionText
		Me.umeBirthWeightOzs.Appearance = Appearance8
		Me.umeBirthWeightOzs.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
		Me.umeBirthWeightOzs.InputMask = "99"
		Me.umeBirthWeightOzs.Location = New System.Drawing.Point(460, 24)
		Me.umeBirthWeightOzs.Name = "umeBirthWeightOzs"
		Me.umeBirthWeightOzs.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		Me.umeBirthWeightOzs.Size = New System.Drawing.Size(24, 20)
		Me.umeBirthWeightOzs.TabIndex = 10
		Me.umeBirthWeightOzs.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
		Me.umeBirthWeightOzs.Tag = "BirthWeightOzs"
		'
		'umeBirthWeightLbs
		'
		Appearance11.ForeColorDisabled = System.Drawing.SystemColors.InactiveCaptionText
		Me.umeBirthWeightLbs.Appearance = Appearance11
		Me.umeBirthWeightLbs.EditAs = CType(2, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
		Me.umeBirthWeightLbs.InputMask = "99"
		Me.umeBirthWeightLbs.Location = New System.Drawing.Point(404, 24)
		Me.umeBirthWeightLbs.Name = "umeBirthWeightLbs"
		Me.umeBirthWeightLbs.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		Me.umeBirthWeightLbs.Size = New System.Drawing.Size(24, 20)
		Me.umeBirthWeightLbs.TabIndex = 8
		Me.umeBirthWeightLbs.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
		Me.umeBirthWeightLbs.Tag = "BirthWeightLbs"
		'
		'umeBirthHeight8ths
		'
		Appearance12.ForeColorDisabled = System.Drawing.SystemColors.InactiveCaptionText
		Me.umeBirthHeight8ths.Appearance = Appearance12
		Me.umeBirthHeight8ths.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
		Me.umeBirthHeight8ths.InputMask = "9"
		Me.umeBirthHeight8ths.Location = New System.Drawing.Point(280, 24)
		Me.umeBirthHeight8ths.Name = "umeBirthHeight8ths"
		Me.umeBirthHeight8ths.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		Me.umeBirthHeight8ths.Size = New System.Drawing.Size(24, 20)
		Me.umeBirthHeight8ths.TabIndex = 5
		Me.umeBirthHeight8ths.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
		Me.umeBirthHeight8ths.Tag = "BirthHeight8ths"
		'
		'lblEighth
		'
		Me.lblEighth.Location = New System.Drawing.Point(312, 24)
		Me.lblEighth.Name = "lblEighth"
		Me.lblEighth.Size = New System.Drawing.Size(32, 16)
		Me.lblEighth.TabIndex = 6
		Me.lblEighth.Text = "8ths"
		Me.lblEighth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblIn
		'
		Me.lblIn.Location = New System.Drawing.Point(248, 24)
		Me.lblIn.Name = "lblIn"
		Me.lblIn.Size = New System.Drawing.Size(24, 16)
		Me.lblIn.TabIndex = 4
		Me.lblIn.Text = "In"
		Me.lblIn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblOzs
		'
		Me.lblOzs.Location = New System.Drawing.Point(488, 24)
		Me.lblOzs.Name = "lblOzs"
		Me.lblOzs.Size = New System.Drawing.Size(24, 16)
		Me.lblOzs.TabIndex = 11
		Me.lblOzs.Text = "Ozs"
		Me.lblOzs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblLbs
		'
		Me.lblLbs.Location = New System.Drawing.Point(432, 24)
		Me.lblLbs.Name = "lblLbs"
		Me.lblLbs.Size = New System.Drawing.Size(24, 16)
		Me.lblLbs.TabIndex = 9
		Me.lblLbs.Text = "Lbs"
		Me.lblLbs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cboGender
		'
		Me.cboGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboGender.Items.AddRange(New Object() {"Female", "Male"})
		Me.cboGender.Location = New System.Drawing.Point(64, 24)
		Me.cboGender.Name = "cboGender"
		Me.cboGender.Size = New System.Drawing.Size(96, 21)
		Me.cboGender.TabIndex = 1
		Me.cboGender.Tag = "Gender"
		'
		'lblGender
		'
		Me.lblGender.Location = New System.Drawing.Point(8, 24)
		Me.lblGender.Name = "lblGender"
		Me.lblGender.Size = New System.Drawing.Size(48, 16)
		Me.lblGender.TabIndex = 0
		Me.lblGender.Text = "Gender"
		Me.lblGender.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblHeight
		'
		Me.lblHeight.Location = New System.Drawing.Point(176, 24)
		Me.lblHeight.Name = "lblHeight"
		Me.lblHeight.Size = New System.Drawing.Size(40, 16)
		Me.lblHeight.TabIndex = 2
		Me.lblHeight.Text = "Height"
		Me.lblHeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblWeight
		'
		Me.lblWeight.Location = New System.Drawing.Point(348, 24)
		Me.lblWeight.Name = "lblWeight"
		Me.lblWeight.Size = New System.Drawing.Size(48, 16)
		Me.lblWeight.TabIndex = 7
		Me.lblWeight.Text = "Weight"
		Me.lblWeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'umeBirthHeightIn
		'
		Appearance7.ForeColorDisabled = System.Drawing.SystemColors.InactiveCaptionText
		Me.umeBirthHeightIn.Appearance = Appearance7
		Me.umeBirthHeightIn.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
		Me.umeBirthHeightIn.InputMask = "99"
		Me.umeBirthHeightIn.Location = New System.Drawing.Point(220, 24)
		Me.umeBirthHeightIn.Name = "umeBirthHeightIn"
		Me.umeBirthHeightIn.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		Me.umeBirthHeightIn.Size = New System.Drawing.Size(24, 20)
		Me.umeBirthHeightIn.TabIndex = 3
		Me.umeBirthHeightIn.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
		Me.umeBirthHeightIn.Tag = "BirthHeightIn"
		'
		'chkInfantOnWIC
		'
		Me.chkInfantOnWIC.Enabled = False
		Me.chkInfantOnWIC.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.chkInfantOnWIC.Location = New System.Drawing.Point(40, 72)
		Me.chkInfantOnWIC.Name = "chkInfantOnWIC"
		Me.chkInfantOnWIC.Size = New System.Drawing.Size(104, 16)
		Me.chkInfantOnWIC.TabIndex = 3
		Me.chkInfantOnWIC.Tag = "InfantOnWic"
		Me.chkInfantOnWIC.Text = "Infant On WIC"
		'
		'grpStateWICInfo
		'
		Me.grpStateWICInfo.Controls.Add(Me.btnLinkedParticipant)
		Me.grpStateWICInfo.Controls.Add(Me.lblStateWICNMVal)
		Me.grpStateWICInfo.Controls.Add(Me.lblStateWICIDVal)
		Me.grpStateWICInfo.Controls.Add(Me.lblStateWICIDText)
		Me.grpStateWICInfo.Controls.Add(Me.lblStateWICNMText)
		Me.grpStateWICInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.grpStateWICInfo.Location = New System.Drawing.Point(152, 56)
		Me.grpStateWICInfo.Name = "grpStateWICInfo"
		Me.grpStateWICInfo.Size = New System.Drawing.Size(456, 56)
		Me.grpStateWICInfo.TabIndex = 4
		Me.grpStateWICInfo.TabStop = False
		Me.grpStateWICInfo.Tag = "grpStateWICInfo"
		Me.grpStateWICInfo.Text = "State WIC Information"
		'
		'btnLinkedParticipant
		'
		Me.btnLinkedParticipant.Enabled = False
		Me.btnLinkedParticipant.Location = New System.Drawing.Point(408, 24)
		Me.btnLinkedParticipant.Name = "btnLinkedParticipant"
		Me.btnLinkedParticipant.Size = New System.Drawing.Size(32, 23)
		Me.btnLinkedParticipant.TabIndex = 4
		Me.btnLinkedParticipant.Text = "..."
		'
		'lblStateWICNMVal
		'
		Me.lblStateWICNMVal.ForeColor = System.Drawing.SystemColors.Highlight
		Me.lblStateWICNMVal.Location = New System.Drawing.Point(112, 32)
		Me.lblStateWICNMVal.Name = "lblStateWICNMVal"
		Me.lblStateWICNMVal.Size = New System.Drawing.Size(288, 16)
		Me.lblStateWICNMVal.TabIndex = 3
		'
		'lblStateWICIDVal
		'
		Me.lblStateWICIDVal.ForeColor = System.Drawing.SystemColors.Highlight
		Me.lblStateWICIDVal.Location = New System.Drawing.Point(112, 16)
		Me.lblStateWICIDVal.Name = "lblStateWICIDVal"
		Me.lblStateWICIDVal.Size = New System.Drawing.Size(164, 16)
		Me.lblStateWICIDVal.TabIndex = 1
		'
		'lblStateWICIDText
		'
		Me.lblStateWICIDText.Location = New System.Drawing.Point(24, 16)
		Me.lblStateWICIDText.Name = "lblStateWICIDText"
		Me.lblStateWICIDText.Size = New System.Drawing.Size(80, 16)
		Me.lblStateWICIDText.TabIndex = 0
		Me.lblStateWICIDText.Text = "ID"
		Me.lblStateWICIDText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblStateWICNMText
		'
		Me.lblStateWICNMText.Location = New System.Drawing.Point(24, 32)
		Me.lblStateWICNMText.Name = "lblStateWICNMText"
		Me.lblStateWICNMText.Size = New System.Drawing.Size(80, 16)
		Me.lblStateWICNMText.TabIndex = 2
		Me.lblStateWICNMText.Text = "Name"
		Me.lblStateWICNMText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblInfantStatusAtBirth
		'
		Me.lblInfantStatusAtBirth.Location = New System.Drawing.Point(36, 16)
		Me.lblInfantStatusAtBirth.Name = "lblInfantStatusAtBirth"
		Me.lblInfantStatusAtBirth.Size = New System.Drawing.Size(120, 16)
		Me.lblInfantStatusAtBirth.TabIndex = 0
		Me.lblInfantStatusAtBirth.Text = "Infant Status at Birth"
		Me.lblInfantStatusAtBirth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cboInfantStatusAtBirth
		'
		Me.cboInfantStatusAtBirth.AllowDrop = True
		Me.cboInfantStatusAtBirth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboInfantStatusAtBirth.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.cboInfantStatusAtBirth.Location = New System.Drawing.Point(164, 16)
		Me.cboInfantStatusAtBirth.Name = "cboInfantStatusAtBirth"
		Me.cboInfantStatusAtBirth.Size = New System.Drawing.Size(176, 21)
		Me.cboInfantStatusAtBirth.TabIndex = 1
		Me.cboInfantStatusAtBirth.Tag = "InfantStatusAtBirth"
		'
		'btnCancel
		'
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnCancel.Location = New System.Drawing.Point(688, 372)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(75, 24)
		Me.btnCancel.TabIndex = 8
		Me.btnCancel.Text = "Cancel"
		'
		'btnOK
		'
		Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnOK.Location = New System.Drawing.Point(600, 372)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(75, 24)
		Me.btnOK.TabIndex = 7
		Me.btnOK.Text = "OK"
		'
		'chkInfantInFosterCare
		'
		Me.chkInfantInFosterCare.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.chkInfantInFosterCare.Location = New System.Drawing.Point(484, 16)
		Me.chkInfantInFosterCare.Name = "chkInfantInFosterCare"
		Me.chkInfantInFosterCare.Size = New System.Drawing.Size(124, 16)
		Me.chkInfantInFosterCare.TabIndex = 2
		Me.chkInfantInFosterCare.Tag = "InfantInFosterCare"
		Me.chkInfantInFosterCare.Text = "Infant in Foster Care"
		'
		'frmAddInfantInfo
		'
		Me.AcceptButton = Me.btnOK
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.btnCancel
		Me.ClientSize = New System.Drawing.Size(770, 405)
		Me.Controls.Add(Me.chkInfantInFosterCare)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.cboInfantStatusAtBirth)
		Me.Controls.Add(Me.lblInfantStatusAtBirth)
		Me.Controls.Add(Me.grpStateWICInfo)
		Me.Controls.Add(Me.grpBreastFeedingInfo)
		Me.Controls.Add(Me.grpBirthInfo)
		Me.Controls.Add(Me.chkInfantOnWIC)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.HelpProvider1.SetHelpKeyword(Me, "Common\Infant_Information_SCREEN.htm")
		Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmAddInfantInfo"
		Me.HelpProvider1.SetShowHelp(Me, True)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.grpBreastFeedingInfo.ResumeLayout(False)
		Me.grpBreastFeedingInfo.PerformLayout()
		CType(Me.uccDateSolidsIntroduced, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.uccBreastfeedingBeganDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.uccDateOfSupplementalFeeding, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.uccBreastfeedingEndDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.uccBreastfeedingVerifiedDate, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grpEverBreastFed.ResumeLayout(False)
		Me.grpBirthInfo.ResumeLayout(False)
		Me.grpBirthInfo.PerformLayout()
		Me.grpStateWICInfo.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
