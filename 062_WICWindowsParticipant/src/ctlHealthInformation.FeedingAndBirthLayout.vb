Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinMaskedEdit

Imports DRALENIA.BPDS.Windows
Imports WIC.Participant
Imports WIC.Windows.Common
Imports WIC.Windows.Common.HaloSafe


Partial Public Class ctlHealthInformation
    Inherits ctlParticipantControlBase

#Region " Private Methods and Functions "

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim appearance32 As New Infragistics.Win.Appearance
        Dim appearance33 As New Infragistics.Win.Appearance
        Dim appearance34 As New Infragistics.Win.Appearance
        Dim appearance35 As New Infragistics.Win.Appearance
        Dim dateButton37 As New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim appearance36 As New Infragistics.Win.Appearance
        Dim dateButton39 As New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim appearance39 As New Infragistics.Win.Appearance
        Dim dateButton40 As New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim appearance38 As New Infragistics.Win.Appearance
        Dim dateButton38 As New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim appearance30 As New Infragistics.Win.Appearance
        Dim dateButton41 As New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim appearance31 As New Infragistics.Win.Appearance
        Dim dateButton42 As New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim appearance40 As New Infragistics.Win.Appearance
        Dim appearance37 As New Infragistics.Win.Appearance
        Dim dateButton44 As New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim appearance41 As New Infragistics.Win.Appearance
        Dim appearance45 As New Infragistics.Win.Appearance
        Dim appearance46 As New Infragistics.Win.Appearance
        Dim appearance47 As New Infragistics.Win.Appearance
        Dim appearance13 As New Infragistics.Win.Appearance
        Dim appearance17 As New Infragistics.Win.Appearance
        Dim appearance29 As New Infragistics.Win.Appearance
        Dim appearance12 As New Infragistics.Win.Appearance
        Dim appearance14 As New Infragistics.Win.Appearance
        appearance32.BackColor = System.Drawing.SystemColors.MenuHighlight
        appearance32.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboHouseholdSmokingChild.DisplayLayout.Override.HotTrackRowAppearance = appearance32
        Me.ucboHouseholdSmokingChild.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboHouseholdSmokingChild.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboHouseholdSmokingChild.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboHouseholdSmokingChild.Location = New System.Drawing.Point(110, 15)
        Me.ucboHouseholdSmokingChild.Name = "ucboHouseholdSmokingChild"
        Me.ucboHouseholdSmokingChild.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboHouseholdSmokingChild.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboHouseholdSmokingChild.Size = New System.Drawing.Size(74, 21)
        Me.ucboHouseholdSmokingChild.TabIndex = 13
        Me.ucboHouseholdSmokingChild.Tag = "HouseholdSmokingChild"
        appearance33.ForeColor = System.Drawing.SystemColors.WindowText
        appearance33.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboTVVideoViewing.Appearance = appearance33
        Me.ucboTVVideoViewing.AutoSize = False
        Me.ucboTVVideoViewing.CheckedListSettings.CheckStateMember = ""
        Me.ucboTVVideoViewing.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        appearance34.BackColor = System.Drawing.SystemColors.MenuHighlight
        appearance34.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboTVVideoViewing.DisplayLayout.Override.HotTrackRowAppearance = appearance34
        Me.ucboTVVideoViewing.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboTVVideoViewing.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboTVVideoViewing.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboTVVideoViewing.Location = New System.Drawing.Point(284, 15)
        Me.ucboTVVideoViewing.Name = "ucboTVVideoViewing"
        Me.ucboTVVideoViewing.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboTVVideoViewing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboTVVideoViewing.Size = New System.Drawing.Size(118, 21)
        Me.ucboTVVideoViewing.TabIndex = 14
        Me.ucboTVVideoViewing.Tag = "Tvvideo"
        Me.lblHouseholdSmokingChild.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblHouseholdSmokingChild.Location = New System.Drawing.Point(5, 17)
        Me.lblHouseholdSmokingChild.Name = "lblHouseholdSmokingChild"
        Me.lblHouseholdSmokingChild.Size = New System.Drawing.Size(106, 18)
        Me.lblHouseholdSmokingChild.TabIndex = 23
        Me.lblHouseholdSmokingChild.Text = "Household Smoking"
        Me.lblTVVideoViewing.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTVVideoViewing.Location = New System.Drawing.Point(190, 17)
        Me.lblTVVideoViewing.Name = "lblTVVideoViewing"
        Me.lblTVVideoViewing.Size = New System.Drawing.Size(94, 18)
        Me.lblTVVideoViewing.TabIndex = 24
        Me.lblTVVideoViewing.Text = "TV/Video Viewing"
        Me.grpFeedingInfo.Controls.Add(Me.uccDateSolidsWereIntroduced)
        Me.grpFeedingInfo.Controls.Add(Me.uccDateSupplementalFeedingBegan)
        Me.grpFeedingInfo.Controls.Add(Me.uccBreastfeedEndDate)
        Me.grpFeedingInfo.Controls.Add(Me.uccBreastfeedStartDate)
        Me.grpFeedingInfo.Controls.Add(Me.uccDateBreastfeedingVerified)
        Me.grpFeedingInfo.Controls.Add(Me.uccFoodPkg3VerifiedChild)
        Me.grpFeedingInfo.Controls.Add(Me.chkBFBeyondOneYear)
        Me.grpFeedingInfo.Controls.Add(Me.lblFoodPkg3VerifiedChild)
        Me.grpFeedingInfo.Controls.Add(Me.chkRequiresFoodPkg3Child)
        Me.grpFeedingInfo.Controls.Add(Me.lblBreastfeedStartDate)
        Me.grpFeedingInfo.Controls.Add(Me.lblDateSolidsWereIntroduced)
        Me.grpFeedingInfo.Controls.Add(Me.lstBreastfeedReasonsStopped)
        Me.grpFeedingInfo.Controls.Add(Me.grpEverBreastfed)
        Me.grpFeedingInfo.Controls.Add(Me.cboBreastfeedamount)
        Me.grpFeedingInfo.Controls.Add(Me.chkBreastfeedingNow)
        Me.grpFeedingInfo.Controls.Add(Me.lblDateSupplementalFeedingBegan)
        Me.grpFeedingInfo.Controls.Add(Me.lblBreastfeedReasonsStopped)
        Me.grpFeedingInfo.Controls.Add(Me.lblBreastfeedEndDate)
        Me.grpFeedingInfo.Controls.Add(Me.lblBreastfeedAmount)
        Me.grpFeedingInfo.Controls.Add(Me.lblDateBreastfeedingVerified)
        Me.grpFeedingInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFeedingInfo.Location = New System.Drawing.Point(12, 207)
        Me.grpFeedingInfo.Name = "grpFeedingInfo"
        Me.grpFeedingInfo.Size = New System.Drawing.Size(727, 187)
        Me.grpFeedingInfo.TabIndex = 2
        Me.grpFeedingInfo.TabStop = False
        Me.grpFeedingInfo.Text = "Feeding Information"
        appearance35.ForeColor = System.Drawing.SystemColors.WindowText
        appearance35.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccDateSolidsWereIntroduced.Appearance = appearance35
        Me.uccDateSolidsWereIntroduced.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateSolidsWereIntroduced.DateButtons.Add(dateButton37)
        Me.uccDateSolidsWereIntroduced.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccDateSolidsWereIntroduced.Location = New System.Drawing.Point(634, 158)
        Me.uccDateSolidsWereIntroduced.Name = "uccDateSolidsWereIntroduced"
        Me.uccDateSolidsWereIntroduced.NonAutoSizeHeight = 21
        Me.uccDateSolidsWereIntroduced.NullDateLabel = ""
        Me.uccDateSolidsWereIntroduced.Size = New System.Drawing.Size(88, 21)
        Me.uccDateSolidsWereIntroduced.TabIndex = 12
        Me.uccDateSolidsWereIntroduced.Tag = "DateSolidsWereIntroduced"
        Me.uccDateSolidsWereIntroduced.Value = ""
        appearance36.ForeColor = System.Drawing.SystemColors.WindowText
        appearance36.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccDateSupplementalFeedingBegan.Appearance = appearance36
        Me.uccDateSupplementalFeedingBegan.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateSupplementalFeedingBegan.DateButtons.Add(dateButton39)
        Me.uccDateSupplementalFeedingBegan.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccDateSupplementalFeedingBegan.Location = New System.Drawing.Point(634, 129)
        Me.uccDateSupplementalFeedingBegan.Name = "uccDateSupplementalFeedingBegan"
        Me.uccDateSupplementalFeedingBegan.NonAutoSizeHeight = 21
        Me.uccDateSupplementalFeedingBegan.NullDateLabel = ""
        Me.uccDateSupplementalFeedingBegan.Size = New System.Drawing.Size(88, 21)
        Me.uccDateSupplementalFeedingBegan.TabIndex = 11
        Me.uccDateSupplementalFeedingBegan.Tag = "DateSupplementalFeedingBegan"
        Me.uccDateSupplementalFeedingBegan.Value = ""
        appearance39.ForeColor = System.Drawing.SystemColors.WindowText
        appearance39.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccBreastfeedEndDate.Appearance = appearance39
        Me.uccBreastfeedEndDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccBreastfeedEndDate.DateButtons.Add(dateButton40)
        Me.uccBreastfeedEndDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccBreastfeedEndDate.Location = New System.Drawing.Point(634, 100)
        Me.uccBreastfeedEndDate.Name = "uccBreastfeedEndDate"
        Me.uccBreastfeedEndDate.NonAutoSizeHeight = 21
        Me.uccBreastfeedEndDate.NullDateLabel = ""
        Me.uccBreastfeedEndDate.Size = New System.Drawing.Size(88, 21)
        Me.uccBreastfeedEndDate.TabIndex = WICMotherMinimumAge
        Me.uccBreastfeedEndDate.Tag = "BreastfeedEndDate"
        Me.uccBreastfeedEndDate.Value = ""
        appearance38.ForeColor = System.Drawing.SystemColors.WindowText
        appearance38.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccBreastfeedStartDate.Appearance = appearance38
        Me.uccBreastfeedStartDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccBreastfeedStartDate.DateButtons.Add(dateButton38)
        Me.uccBreastfeedStartDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccBreastfeedStartDate.Location = New System.Drawing.Point(634, 71)
        Me.uccBreastfeedStartDate.Name = "uccBreastfeedStartDate"
        Me.uccBreastfeedStartDate.NonAutoSizeHeight = 21
        Me.uccBreastfeedStartDate.NullDateLabel = ""
        Me.uccBreastfeedStartDate.Size = New System.Drawing.Size(88, 21)
        Me.uccBreastfeedStartDate.TabIndex = 9
        Me.uccBreastfeedStartDate.Tag = "BreastfeedStartDate"
        Me.uccBreastfeedStartDate.Value = ""
        appearance30.ForeColor = System.Drawing.SystemColors.WindowText
        appearance30.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccDateBreastfeedingVerified.Appearance = appearance30
        Me.uccDateBreastfeedingVerified.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateBreastfeedingVerified.DateButtons.Add(dateButton41)
        Me.uccDateBreastfeedingVerified.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccDateBreastfeedingVerified.Location = New System.Drawing.Point(634, 42)
        Me.uccDateBreastfeedingVerified.Name = "uccDateBreastfeedingVerified"
        Me.uccDateBreastfeedingVerified.NonAutoSizeHeight = 21
        Me.uccDateBreastfeedingVerified.NullDateLabel = ""
        Me.uccDateBreastfeedingVerified.Size = New System.Drawing.Size(88, 21)
        Me.uccDateBreastfeedingVerified.TabIndex = 8
        Me.uccDateBreastfeedingVerified.Tag = "DateBreastfeedingVerified"
        Me.uccDateBreastfeedingVerified.Value = ""
        appearance31.ForeColor = System.Drawing.SystemColors.WindowText
        appearance31.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccFoodPkg3VerifiedChild.Appearance = appearance31
        Me.uccFoodPkg3VerifiedChild.BackColor = System.Drawing.SystemColors.Window
        Me.uccFoodPkg3VerifiedChild.DateButtons.Add(dateButton42)
        Me.uccFoodPkg3VerifiedChild.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccFoodPkg3VerifiedChild.Location = New System.Drawing.Point(635, 13)
        Me.uccFoodPkg3VerifiedChild.Name = "uccFoodPkg3VerifiedChild"
        Me.uccFoodPkg3VerifiedChild.NonAutoSizeHeight = 21
        Me.uccFoodPkg3VerifiedChild.NullDateLabel = ""
        Me.uccFoodPkg3VerifiedChild.Size = New System.Drawing.Size(88, 21)
        Me.uccFoodPkg3VerifiedChild.TabIndex = 7
        Me.uccFoodPkg3VerifiedChild.Tag = "DateVerifiedChild"
        Me.uccFoodPkg3VerifiedChild.Value = ""
        Me.chkBFBeyondOneYear.Enabled = False
        Me.chkBFBeyondOneYear.Location = New System.Drawing.Point(LMPStartDays, 64)
        Me.chkBFBeyondOneYear.Name = "chkBFBeyondOneYear"
        Me.chkBFBeyondOneYear.Size = New System.Drawing.Size(185, 18)
        Me.chkBFBeyondOneYear.TabIndex = 7
        Me.chkBFBeyondOneYear.Tag = "Still BF Past Age 1"
        Me.chkBFBeyondOneYear.Text = "Breastfeeding beyond One Year"
        appearance40.TextHAlignAsString = "Right"
        appearance40.TextVAlignAsString = "Middle"
        Me.lblFoodPkg3VerifiedChild.Appearance = appearance40
        Me.lblFoodPkg3VerifiedChild.Location = New System.Drawing.Point(444, 17)
        Me.lblFoodPkg3VerifiedChild.Name = "lblFoodPkg3VerifiedChild"
        Me.lblFoodPkg3VerifiedChild.Size = New System.Drawing.Size(185, 14)
        Me.lblFoodPkg3VerifiedChild.TabIndex = 0
        Me.lblFoodPkg3VerifiedChild.Text = "Date Food Package III Verified"
        Me.chkRequiresFoodPkg3Child.BackColor = System.Drawing.Color.Transparent
        Me.chkRequiresFoodPkg3Child.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRequiresFoodPkg3Child.Location = New System.Drawing.Point(LMPStartDays, 18)
        Me.chkRequiresFoodPkg3Child.Name = "chkRequiresFoodPkg3Child"
        Me.chkRequiresFoodPkg3Child.Size = New System.Drawing.Size(168, 18)
        Me.chkRequiresFoodPkg3Child.TabIndex = 5
        Me.chkRequiresFoodPkg3Child.Text = "Requires Food Package III"
        Me.lblBreastfeedStartDate.Location = New System.Drawing.Point(444, 75)
        Me.lblBreastfeedStartDate.Name = "lblBreastfeedStartDate"
        Me.lblBreastfeedStartDate.Size = New System.Drawing.Size(185, 14)
        Me.lblBreastfeedStartDate.TabIndex = 4
        Me.lblBreastfeedStartDate.Text = "Date Breastfeeding Began"
        Me.lblBreastfeedStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDateSolidsWereIntroduced.Location = New System.Drawing.Point(444, 162)
        Me.lblDateSolidsWereIntroduced.Name = "lblDateSolidsWereIntroduced"
        Me.lblDateSolidsWereIntroduced.Size = New System.Drawing.Size(185, 14)
        Me.lblDateSolidsWereIntroduced.TabIndex = WICMotherMinimumAge
        Me.lblDateSolidsWereIntroduced.Text = "Date Solids Were Introduced"
        Me.lblDateSolidsWereIntroduced.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lstBreastfeedReasonsStopped.Enabled = False
        Me.lstBreastfeedReasonsStopped.Location = New System.Drawing.Point(136, 113)
        Me.lstBreastfeedReasonsStopped.Name = "lstBreastfeedReasonsStopped"
        Me.lstBreastfeedReasonsStopped.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstBreastfeedReasonsStopped.Size = New System.Drawing.Size(302, 69)
        Me.lstBreastfeedReasonsStopped.TabIndex = 4
        Me.lstBreastfeedReasonsStopped.Tag = "BreastfeedReasonsStopped"
        Me.grpEverBreastfed.Controls.Add(Me.radEverBreastFedUnknown)
        Me.grpEverBreastfed.Controls.Add(Me.radEverBreastFedNo)
        Me.grpEverBreastfed.Controls.Add(Me.radEverBreastFedYes)
        Me.grpEverBreastfed.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpEverBreastfed.Location = New System.Drawing.Point(12, 20)
        Me.grpEverBreastfed.Name = "grpEverBreastfed"
        Me.grpEverBreastfed.Size = New System.Drawing.Size(236, 56)
        Me.grpEverBreastfed.TabIndex = 0
        Me.grpEverBreastfed.TabStop = False
        Me.grpEverBreastfed.Tag = "EverBreastfed"
        Me.grpEverBreastfed.Text = "Ever Breastfed"
        Me.radEverBreastFedUnknown.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radEverBreastFedUnknown.Location = New System.Drawing.Point(156, 20)
        Me.radEverBreastFedUnknown.Name = "radEverBreastFedUnknown"
        Me.radEverBreastFedUnknown.Size = New System.Drawing.Size(68, 24)
        Me.radEverBreastFedUnknown.TabIndex = 2
        Me.radEverBreastFedUnknown.Text = "Unknown"
        Me.radEverBreastFedNo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radEverBreastFedNo.Location = New System.Drawing.Point(84, 20)
        Me.radEverBreastFedNo.Name = "radEverBreastFedNo"
        Me.radEverBreastFedNo.Size = New System.Drawing.Size(68, 24)
        Me.radEverBreastFedNo.TabIndex = 1
        Me.radEverBreastFedNo.Text = "No"
        Me.radEverBreastFedYes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radEverBreastFedYes.Location = New System.Drawing.Point(12, 20)
        Me.radEverBreastFedYes.Name = "radEverBreastFedYes"
        Me.radEverBreastFedYes.Size = New System.Drawing.Size(68, 24)
        Me.radEverBreastFedYes.TabIndex = 0
        Me.radEverBreastFedYes.Text = "Yes"
        Me.cboBreastfeedamount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreastfeedamount.Enabled = False
        Me.cboBreastfeedamount.Location = New System.Drawing.Point(136, 86)
        Me.cboBreastfeedamount.Name = "cboBreastfeedamount"
        Me.cboBreastfeedamount.Size = New System.Drawing.Size(220, 21)
        Me.cboBreastfeedamount.TabIndex = 3
        Me.cboBreastfeedamount.Tag = "Breastfeedamount"
        Me.chkBreastfeedingNow.Enabled = False
        Me.chkBreastfeedingNow.Location = New System.Drawing.Point(LMPStartDays, 41)
        Me.chkBreastfeedingNow.Name = "chkBreastfeedingNow"
        Me.chkBreastfeedingNow.Size = New System.Drawing.Size(128, 18)
        Me.chkBreastfeedingNow.TabIndex = 6
        Me.chkBreastfeedingNow.Tag = "BreastfeedingNow"
        Me.chkBreastfeedingNow.Text = "Breastfeeding Now"
        Me.lblDateSupplementalFeedingBegan.Location = New System.Drawing.Point(444, 133)
        Me.lblDateSupplementalFeedingBegan.Name = "lblDateSupplementalFeedingBegan"
        Me.lblDateSupplementalFeedingBegan.Size = New System.Drawing.Size(185, 14)
        Me.lblDateSupplementalFeedingBegan.TabIndex = 8
        Me.lblDateSupplementalFeedingBegan.Text = "Date Supplemental Feeding Began"
        Me.lblDateSupplementalFeedingBegan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBreastfeedReasonsStopped.Enabled = False
        Me.lblBreastfeedReasonsStopped.Location = New System.Drawing.Point(22, 113)
        Me.lblBreastfeedReasonsStopped.Name = "lblBreastfeedReasonsStopped"
        Me.lblBreastfeedReasonsStopped.Size = New System.Drawing.Size(118, 16)
        Me.lblBreastfeedReasonsStopped.TabIndex = 15
        Me.lblBreastfeedReasonsStopped.Text = "Reason(s) Stopped"
        Me.lblBreastfeedReasonsStopped.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBreastfeedEndDate.Location = New System.Drawing.Point(444, 104)
        Me.lblBreastfeedEndDate.Name = "lblBreastfeedEndDate"
        Me.lblBreastfeedEndDate.Size = New System.Drawing.Size(185, 14)
        Me.lblBreastfeedEndDate.TabIndex = 6
        Me.lblBreastfeedEndDate.Text = "Date Breastfeeding Ended"
        Me.lblBreastfeedEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBreastfeedAmount.Enabled = False
        Me.lblBreastfeedAmount.Location = New System.Drawing.Point(22, 87)
        Me.lblBreastfeedAmount.Name = "lblBreastfeedAmount"
        Me.lblBreastfeedAmount.Size = New System.Drawing.Size(118, 16)
        Me.lblBreastfeedAmount.TabIndex = 13
        Me.lblBreastfeedAmount.Text = "Breastfeeding Amount"
        Me.lblBreastfeedAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDateBreastfeedingVerified.Location = New System.Drawing.Point(444, 46)
        Me.lblDateBreastfeedingVerified.Name = "lblDateBreastfeedingVerified"
        Me.lblDateBreastfeedingVerified.Size = New System.Drawing.Size(185, 14)
        Me.lblDateBreastfeedingVerified.TabIndex = 2
        Me.lblDateBreastfeedingVerified.Text = "Date Breastfeeding Verified"
        Me.lblDateBreastfeedingVerified.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.grpMotherInfo.Controls.Add(Me.uccMotherBirthDate)
        Me.grpMotherInfo.Controls.Add(Me.chkMotherOnWic)
        Me.grpMotherInfo.Controls.Add(Me.grpWICInfo)
        Me.grpMotherInfo.Controls.Add(Me.lblMotherBirthDate)
        Me.grpMotherInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMotherInfo.Location = New System.Drawing.Point(12, 122)
        Me.grpMotherInfo.Name = "grpMotherInfo"
        Me.grpMotherInfo.Size = New System.Drawing.Size(728, 80)
        Me.grpMotherInfo.TabIndex = 1
        Me.grpMotherInfo.TabStop = False
        Me.grpMotherInfo.Text = "Mother's Information"
        appearance37.ForeColor = System.Drawing.SystemColors.WindowText
        appearance37.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccMotherBirthDate.Appearance = appearance37
        Me.uccMotherBirthDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccMotherBirthDate.DateButtons.Add(dateButton44)
        Me.uccMotherBirthDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccMotherBirthDate.Location = New System.Drawing.Point(73, 33)
        Me.uccMotherBirthDate.Name = "uccMotherBirthDate"
        Me.uccMotherBirthDate.NonAutoSizeHeight = 21
        Me.uccMotherBirthDate.NullDateLabel = ""
        Me.uccMotherBirthDate.Size = New System.Drawing.Size(88, 21)
        Me.uccMotherBirthDate.TabIndex = 1
        Me.uccMotherBirthDate.Tag = "MothersBirthDate"
        Me.uccMotherBirthDate.Value = ""
        Me.chkMotherOnWic.Location = New System.Drawing.Point(180, 32)
        Me.chkMotherOnWic.Name = "chkMotherOnWic"
        Me.chkMotherOnWic.Size = New System.Drawing.Size(62, 24)
        Me.chkMotherOnWic.TabIndex = 2
        Me.chkMotherOnWic.Text = "On WIC"
        Me.grpWICInfo.Controls.Add(Me.btnLinkedParticipant)
        Me.grpWICInfo.Controls.Add(Me.lblMotherNameValue)
        Me.grpWICInfo.Controls.Add(Me.lblMotherStateWicIdValue)
        Me.grpWICInfo.Controls.Add(Me.lblMotherStateWicIdText)
        Me.grpWICInfo.Controls.Add(Me.lblMotherName)
        Me.grpWICInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpWICInfo.Location = New System.Drawing.Point(261, 16)
        Me.grpWICInfo.Name = "grpWICInfo"
        Me.grpWICInfo.Size = New System.Drawing.Size(451, 55)
        Me.grpWICInfo.TabIndex = 3
        Me.grpWICInfo.TabStop = False
        Me.grpWICInfo.Text = StateWICInformationWithNoLink
        Me.btnLinkedParticipant.Location = New System.Drawing.Point(397, 21)
        Me.btnLinkedParticipant.Name = "btnLinkedParticipant"
        Me.btnLinkedParticipant.Size = New System.Drawing.Size(21, 21)
        Me.btnLinkedParticipant.TabIndex = 3
        Me.btnLinkedParticipant.Text = "..."
        appearance41.TextHAlignAsString = "Left"
        appearance41.TextVAlignAsString = "Middle"
        Me.lblMotherNameValue.Appearance = appearance41
        Me.lblMotherNameValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblMotherNameValue.Location = New System.Drawing.Point(152, 20)
        Me.lblMotherNameValue.Name = "lblMotherNameValue"
        Me.lblMotherNameValue.Size = New System.Drawing.Size(239, 24)
        Me.lblMotherNameValue.TabIndex = 3
        Me.lblMotherNameValue.Text = NotApplicableText
        appearance45.TextHAlignAsString = "Left"
        appearance45.TextVAlignAsString = "Middle"
        Me.lblMotherStateWicIdValue.Appearance = appearance45
        Me.lblMotherStateWicIdValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblMotherStateWicIdValue.Location = New System.Drawing.Point(32, 20)
        Me.lblMotherStateWicIdValue.Name = "lblMotherStateWicIdValue"
        Me.lblMotherStateWicIdValue.Size = New System.Drawing.Size(76, 24)
        Me.lblMotherStateWicIdValue.TabIndex = 1
        Me.lblMotherStateWicIdValue.Text = NotApplicableText
        appearance46.TextVAlignAsString = "Middle"
        Me.lblMotherStateWicIdText.Appearance = appearance46
        Me.lblMotherStateWicIdText.Location = New System.Drawing.Point(12, 24)
        Me.lblMotherStateWicIdText.Name = "lblMotherStateWicIdText"
        Me.lblMotherStateWicIdText.Size = New System.Drawing.Size(16, 16)
        Me.lblMotherStateWicIdText.TabIndex = 0
        Me.lblMotherStateWicIdText.Text = "ID"
        appearance47.TextVAlignAsString = "Middle"
        Me.lblMotherName.Appearance = appearance47
        Me.lblMotherName.Location = New System.Drawing.Point(112, 24)
        Me.lblMotherName.Name = "lblMotherName"
        Me.lblMotherName.Size = New System.Drawing.Size(36, 16)
        Me.lblMotherName.TabIndex = 2
        Me.lblMotherName.Text = "Name"
        Me.lblMotherBirthDate.Location = New System.Drawing.Point(12, 35)
        Me.lblMotherBirthDate.Name = "lblMotherBirthDate"
        Me.lblMotherBirthDate.Size = New System.Drawing.Size(56, 16)
        Me.lblMotherBirthDate.TabIndex = 0
        Me.lblMotherBirthDate.Text = "Birth Date"
        Me.lblMotherBirthDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.grpBirthInfo.Controls.Add(Me.GroupBox1)
        Me.grpBirthInfo.Controls.Add(Me.chkUnknownBirthCriteria)
        Me.grpBirthInfo.Controls.Add(Me.umeBirthHeight8ths)
        Me.grpBirthInfo.Controls.Add(Me.umeBirthHeightIn)
        Me.grpBirthInfo.Controls.Add(Me.umeBirthWeightOzs)
        Me.grpBirthInfo.Controls.Add(Me.umeBirthWeightLbs)
        Me.grpBirthInfo.Controls.Add(Me.lblBirthHeight8ths)
        Me.grpBirthInfo.Controls.Add(Me.lblBirthHeightIn)
        Me.grpBirthInfo.Controls.Add(Me.lblBirthWeightOzs)
        Me.grpBirthInfo.Controls.Add(Me.lblBirthWeightLbs)
        Me.grpBirthInfo.Controls.Add(Me.cboBirthFacility)
        Me.grpBirthInfo.Controls.Add(Me.lblBirthFacility)
        Me.grpBirthInfo.Controls.Add(Me.lblBirthHeight)
        Me.grpBirthInfo.Controls.Add(Me.lblBirthWeight)
        Me.grpBirthInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpBirthInfo.Location = New System.Drawing.Point(12, WICMotherMinimumAge)
        Me.grpBirthInfo.Name = "grpBirthInfo"
        Me.grpBirthInfo.Size = New System.Drawing.Size(728, 105)
        Me.grpBirthInfo.TabIndex = 0
        Me.grpBirthInfo.TabStop = False
        Me.grpBirthInfo.Text = "Birth Information"
        Me.GroupBox1.Controls.Add(Me.lblWeeksDaysGestation)
        Me.GroupBox1.Controls.Add(Me.umeGestationWeeks)
        Me.GroupBox1.Controls.Add(Me.lblGestationWeeks)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(605, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(115, 71)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Gestation"
        Me.lblWeeksDaysGestation.Location = New System.Drawing.Point(6, 48)
        Me.lblWeeksDaysGestation.Name = "lblWeeksDaysGestation"
        Me.lblWeeksDaysGestation.Size = New System.Drawing.Size(103, 16)
        Me.lblWeeksDaysGestation.TabIndex = 15
        Me.lblWeeksDaysGestation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        appearance13.ForeColor = System.Drawing.SystemColors.WindowText
        appearance13.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeGestationWeeks.Appearance = appearance13
        Me.umeGestationWeeks.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.umeGestationWeeks.InputMask = "99"
        Me.umeGestationWeeks.Location = New System.Drawing.Point(52, 21)
        Me.umeGestationWeeks.Name = "umeGestationWeeks"
        Me.umeGestationWeeks.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeGestationWeeks.Size = New System.Drawing.Size(24, 20)
        Me.umeGestationWeeks.TabIndex = 1
        Me.umeGestationWeeks.Tag = "GestationWeeks"
        Me.lblGestationWeeks.Location = New System.Drawing.Point(6, 24)
        Me.lblGestationWeeks.Name = "lblGestationWeeks"
        Me.lblGestationWeeks.Size = New System.Drawing.Size(MaximumGestationWeeks, 16)
        Me.lblGestationWeeks.TabIndex = 13
        Me.lblGestationWeeks.Text = "Weeks"
        Me.lblGestationWeeks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkUnknownBirthCriteria.AutoSize = True
        Me.chkUnknownBirthCriteria.Location = New System.Drawing.Point(12, 19)
        Me.chkUnknownBirthCriteria.Name = "chkUnknownBirthCriteria"
        Me.chkUnknownBirthCriteria.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkUnknownBirthCriteria.Size = New System.Drawing.Size(131, 17)
        Me.chkUnknownBirthCriteria.TabIndex = 1
        Me.chkUnknownBirthCriteria.Text = "Unknown Birth Criteria"
        Me.chkUnknownBirthCriteria.UseVisualStyleBackColor = True
        appearance17.ForeColor = System.Drawing.SystemColors.WindowText
        appearance17.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeBirthHeight8ths.Appearance = appearance17
        Me.umeBirthHeight8ths.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.umeBirthHeight8ths.InputMask = "#"
        Me.umeBirthHeight8ths.Location = New System.Drawing.Point(126, MaximumGestationWeeks)
        Me.umeBirthHeight8ths.Name = "umeBirthHeight8ths"
        Me.umeBirthHeight8ths.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeBirthHeight8ths.Size = New System.Drawing.Size(24, 20)
        Me.umeBirthHeight8ths.TabIndex = 3
        Me.umeBirthHeight8ths.Tag = "BirthHeight8ths"
        appearance29.ForeColor = System.Drawing.SystemColors.WindowText
        appearance29.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeBirthHeightIn.Appearance = appearance29
        Me.umeBirthHeightIn.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.umeBirthHeightIn.InputMask = "99"
        Me.umeBirthHeightIn.Location = New System.Drawing.Point(82, MaximumGestationWeeks)
        Me.umeBirthHeightIn.Name = "umeBirthHeightIn"
        Me.umeBirthHeightIn.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeBirthHeightIn.Size = New System.Drawing.Size(24, 20)
        Me.umeBirthHeightIn.TabIndex = 2
        Me.umeBirthHeightIn.Tag = "BirthHeightIn"
        appearance12.ForeColor = System.Drawing.SystemColors.WindowText
        appearance12.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeBirthWeightOzs.Appearance = appearance12
        Me.umeBirthWeightOzs.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.umeBirthWeightOzs.InputMask = "99"
        Me.umeBirthWeightOzs.Location = New System.Drawing.Point(330, MaximumGestationWeeks)
        Me.umeBirthWeightOzs.Name = "umeBirthWeightOzs"
        Me.umeBirthWeightOzs.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeBirthWeightOzs.Size = New System.Drawing.Size(24, 20)
        Me.umeBirthWeightOzs.TabIndex = 5
        Me.umeBirthWeightOzs.Tag = "BirthWeightOzs"
        appearance14.ForeColor = System.Drawing.SystemColors.WindowText
        appearance14.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeBirthWeightLbs.Appearance = appearance14
        Me.umeBirthWeightLbs.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.umeBirthWeightLbs.InputMask = "99"
        Me.umeBirthWeightLbs.Location = New System.Drawing.Point(278, MaximumGestationWeeks)
        Me.umeBirthWeightLbs.Name = "umeBirthWeightLbs"
        Me.umeBirthWeightLbs.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeBirthWeightLbs.Size = New System.Drawing.Size(24, 20)
        Me.umeBirthWeightLbs.TabIndex = 4
        Me.umeBirthWeightLbs.Tag = "BirthWeightLbs"
        Me.lblBirthHeight8ths.Location = New System.Drawing.Point(150, 47)
        Me.lblBirthHeight8ths.Name = "lblBirthHeight8ths"
        Me.lblBirthHeight8ths.Size = New System.Drawing.Size(28, 16)
        Me.lblBirthHeight8ths.TabIndex = 4
        Me.lblBirthHeight8ths.Text = "8ths"
        Me.lblBirthHeight8ths.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBirthHeightIn.Location = New System.Drawing.Point(106, 47)
        Me.lblBirthHeightIn.Name = "lblBirthHeightIn"
    End Sub

#End Region

End Class
