<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddIncomeLineItem
#Region "Windows Form Designer generated code "
  Inherits DRALENIA.BPDS.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not components Is Nothing Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  Friend WithEvents btnCancel As System.Windows.Forms.Button
  Friend WithEvents btnOK As System.Windows.Forms.Button
  Friend WithEvents lblAmtPerHour As System.Windows.Forms.Label
  Friend WithEvents lblHoursPerWk As System.Windows.Forms.Label
  Friend WithEvents lblNumOfWksHourly As System.Windows.Forms.Label
  Friend WithEvents lblNumOfWksWeekly As System.Windows.Forms.Label
  Friend WithEvents lblAmtPerWeek As System.Windows.Forms.Label
  Friend WithEvents lblNumOfMths As System.Windows.Forms.Label
  Friend WithEvents lblAmtPerMth As System.Windows.Forms.Label
  Friend WithEvents lblAmtPerYear As System.Windows.Forms.Label
  Friend WithEvents lblAmtPerPeriod As System.Windows.Forms.Label
  Friend WithEvents lblNumOfPeriods As System.Windows.Forms.Label
  Friend WithEvents lblProofofIncome As System.Windows.Forms.Label
  Friend WithEvents cboProofOfIncome As System.Windows.Forms.ComboBox
  Friend WithEvents grpPaymentFreq As Wic.Windows.Common.GroupBox
  Friend WithEvents radsemimonthly As System.Windows.Forms.RadioButton
  Friend WithEvents radBiweekly As System.Windows.Forms.RadioButton
  Friend WithEvents radMonthly As System.Windows.Forms.RadioButton
  Friend WithEvents radWeekly As System.Windows.Forms.RadioButton
  Friend WithEvents radHourly As System.Windows.Forms.RadioButton
  Friend WithEvents radYearly As System.Windows.Forms.RadioButton
  Friend WithEvents txtAmountPerYear As Wic.Windows.Common.UltraMaskedEditControl
  Friend WithEvents txtAmountPerPeriod As Wic.Windows.Common.UltraMaskedEditControl
  Friend WithEvents txtNumberOfPeriods As Wic.Windows.Common.UltraMaskedEditControl
  Friend WithEvents txtAmountPerMonth As Wic.Windows.Common.UltraMaskedEditControl
  Friend WithEvents txtAmountPerWeek As Wic.Windows.Common.UltraMaskedEditControl
  Friend WithEvents txtNumberOfWeeksWeekly As Wic.Windows.Common.UltraMaskedEditControl
  Friend WithEvents txtNumberOfWeeksHourly As Wic.Windows.Common.UltraMaskedEditControl
  Friend WithEvents txtHoursPerWeek As Wic.Windows.Common.UltraMaskedEditControl
  Friend WithEvents txtAmountPerHour As Wic.Windows.Common.UltraMaskedEditControl
  Friend WithEvents txtNumberOfMonths As Wic.Windows.Common.UltraMaskedEditControl
  Friend WithEvents lblTotalAmtPerMonthText As System.Windows.Forms.Label
  Friend WithEvents lblTotalAmountPerMonthVal As System.Windows.Forms.Label

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Me.grpPaymentFreq = New Wic.Windows.Common.GroupBox(Me.components)
    Me.txtAmountPerYear = New Wic.Windows.Common.UltraMaskedEditControl()
    Me.txtAmountPerPeriod = New Wic.Windows.Common.UltraMaskedEditControl()
    Me.txtNumberOfPeriods = New Wic.Windows.Common.UltraMaskedEditControl()
    Me.txtNumberOfMonths = New Wic.Windows.Common.UltraMaskedEditControl()
    Me.txtAmountPerMonth = New Wic.Windows.Common.UltraMaskedEditControl()
    Me.txtAmountPerWeek = New Wic.Windows.Common.UltraMaskedEditControl()
    Me.txtNumberOfWeeksWeekly = New Wic.Windows.Common.UltraMaskedEditControl()
    Me.txtNumberOfWeeksHourly = New Wic.Windows.Common.UltraMaskedEditControl()
    Me.txtHoursPerWeek = New Wic.Windows.Common.UltraMaskedEditControl()
    Me.txtAmountPerHour = New Wic.Windows.Common.UltraMaskedEditControl()
    Me.lblAmtPerMth = New System.Windows.Forms.Label()
    Me.lblNumOfMths = New System.Windows.Forms.Label()
    Me.lblAmtPerYear = New System.Windows.Forms.Label()
    Me.lblAmtPerPeriod = New System.Windows.Forms.Label()
    Me.lblNumOfPeriods = New System.Windows.Forms.Label()
    Me.lblAmtPerWeek = New System.Windows.Forms.Label()
    Me.lblNumOfWksWeekly = New System.Windows.Forms.Label()
    Me.lblNumOfWksHourly = New System.Windows.Forms.Label()
    Me.lblHoursPerWk = New System.Windows.Forms.Label()
    Me.lblAmtPerHour = New System.Windows.Forms.Label()
    Me.radYearly = New System.Windows.Forms.RadioButton()
    Me.radsemimonthly = New System.Windows.Forms.RadioButton()
    Me.radBiweekly = New System.Windows.Forms.RadioButton()
    Me.radMonthly = New System.Windows.Forms.RadioButton()
    Me.radWeekly = New System.Windows.Forms.RadioButton()
    Me.radHourly = New System.Windows.Forms.RadioButton()
    Me.btnCancel = New System.Windows.Forms.Button()
    Me.btnOK = New System.Windows.Forms.Button()
    Me.lblTotalAmountPerMonthVal = New System.Windows.Forms.Label()
    Me.lblTotalAmtPerMonthText = New System.Windows.Forms.Label()
    Me.lblProofofIncome = New System.Windows.Forms.Label()
    Me.cboProofOfIncome = New System.Windows.Forms.ComboBox()
    Me.grpPaymentFreq.SuspendLayout()
    Me.SuspendLayout()
    '
    'grpPaymentFreq
    '
    Me.grpPaymentFreq.Controls.Add(Me.txtAmountPerYear)
    Me.grpPaymentFreq.Controls.Add(Me.txtAmountPerPeriod)
    Me.grpPaymentFreq.Controls.Add(Me.txtNumberOfPeriods)
    Me.grpPaymentFreq.Controls.Add(Me.txtNumberOfMonths)
    Me.grpPaymentFreq.Controls.Add(Me.txtAmountPerMonth)
    Me.grpPaymentFreq.Controls.Add(Me.txtAmountPerWeek)
    Me.grpPaymentFreq.Controls.Add(Me.txtNumberOfWeeksWeekly)
    Me.grpPaymentFreq.Controls.Add(Me.txtNumberOfWeeksHourly)
    Me.grpPaymentFreq.Controls.Add(Me.txtHoursPerWeek)
    Me.grpPaymentFreq.Controls.Add(Me.txtAmountPerHour)
    Me.grpPaymentFreq.Controls.Add(Me.lblAmtPerMth)
    Me.grpPaymentFreq.Controls.Add(Me.lblNumOfMths)
    Me.grpPaymentFreq.Controls.Add(Me.lblAmtPerYear)
    Me.grpPaymentFreq.Controls.Add(Me.lblAmtPerPeriod)
    Me.grpPaymentFreq.Controls.Add(Me.lblNumOfPeriods)
    Me.grpPaymentFreq.Controls.Add(Me.lblAmtPerWeek)
    Me.grpPaymentFreq.Controls.Add(Me.lblNumOfWksWeekly)
    Me.grpPaymentFreq.Controls.Add(Me.lblNumOfWksHourly)
    Me.grpPaymentFreq.Controls.Add(Me.lblHoursPerWk)
    Me.grpPaymentFreq.Controls.Add(Me.lblAmtPerHour)
    Me.grpPaymentFreq.Controls.Add(Me.radYearly)
    Me.grpPaymentFreq.Controls.Add(Me.radsemimonthly)
    Me.grpPaymentFreq.Controls.Add(Me.radBiweekly)
    Me.grpPaymentFreq.Controls.Add(Me.radMonthly)
    Me.grpPaymentFreq.Controls.Add(Me.radWeekly)
    Me.grpPaymentFreq.Controls.Add(Me.radHourly)
    Me.grpPaymentFreq.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.grpPaymentFreq.Location = New System.Drawing.Point(16, 8)
    Me.grpPaymentFreq.Name = "grpPaymentFreq"
    Me.grpPaymentFreq.Size = New System.Drawing.Size(488, 272)
    Me.grpPaymentFreq.TabIndex = 0
    Me.grpPaymentFreq.TabStop = False
    Me.grpPaymentFreq.Text = "Payment Frequency"
    '
    'txtAmountPerYear
    '
    Me.txtAmountPerYear.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
    Me.txtAmountPerYear.InputMask = "$999999.99"
    Me.txtAmountPerYear.Location = New System.Drawing.Point(300, 212)
    Me.txtAmountPerYear.Name = "txtAmountPerYear"
    Me.txtAmountPerYear.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.txtAmountPerYear.SelectAllBehavior = Infragistics.Win.UltraWinMaskedEdit.MaskSelectAllBehavior.SelectEnteredCharacters
    Me.txtAmountPerYear.Size = New System.Drawing.Size(75, 20)
    Me.txtAmountPerYear.TabIndex = 25
    Me.txtAmountPerYear.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.txtAmountPerYear.Tag = "AmountPerYear"
    Me.txtAmountPerYear.Text = "$."
    '
    'txtAmountPerPeriod
    '
    Me.txtAmountPerPeriod.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
    Me.txtAmountPerPeriod.InputMask = "$9999.99"
    Me.txtAmountPerPeriod.Location = New System.Drawing.Point(400, 164)
    Me.txtAmountPerPeriod.Name = "txtAmountPerPeriod"
    Me.txtAmountPerPeriod.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.txtAmountPerPeriod.SelectAllBehavior = Infragistics.Win.UltraWinMaskedEdit.MaskSelectAllBehavior.SelectEnteredCharacters
    Me.txtAmountPerPeriod.Size = New System.Drawing.Size(75, 20)
    Me.txtAmountPerPeriod.TabIndex = 21
    Me.txtAmountPerPeriod.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.txtAmountPerPeriod.Tag = "AmountPerPeriod"
    Me.txtAmountPerPeriod.Text = "$."
    '
    'txtNumberOfPeriods
    '
    Me.txtNumberOfPeriods.CausesValidation = False
    Me.txtNumberOfPeriods.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
    Me.txtNumberOfPeriods.InputMask = "99"
    Me.txtNumberOfPeriods.Location = New System.Drawing.Point(240, 164)
    Me.txtNumberOfPeriods.Name = "txtNumberOfPeriods"
    Me.txtNumberOfPeriods.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.txtNumberOfPeriods.Size = New System.Drawing.Size(40, 20)
    Me.txtNumberOfPeriods.TabIndex = 19
    Me.txtNumberOfPeriods.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.txtNumberOfPeriods.Tag = "NumberofPeriods"
    '
    'txtNumberOfMonths
    '
    Me.txtNumberOfMonths.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
    Me.txtNumberOfMonths.InputMask = "99"
    Me.txtNumberOfMonths.Location = New System.Drawing.Point(240, 116)
    Me.txtNumberOfMonths.Name = "txtNumberOfMonths"
    Me.txtNumberOfMonths.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.txtNumberOfMonths.Size = New System.Drawing.Size(40, 20)
    Me.txtNumberOfMonths.TabIndex = 14
    Me.txtNumberOfMonths.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.txtNumberOfMonths.Tag = "NumberofMonths"
    '
    'txtAmountPerMonth
    '
    Me.txtAmountPerMonth.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
    Me.txtAmountPerMonth.InputMask = "$9999.99"
    Me.txtAmountPerMonth.Location = New System.Drawing.Point(400, 116)
    Me.txtAmountPerMonth.Name = "txtAmountPerMonth"
    Me.txtAmountPerMonth.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.txtAmountPerMonth.SelectAllBehavior = Infragistics.Win.UltraWinMaskedEdit.MaskSelectAllBehavior.SelectEnteredCharacters
    Me.txtAmountPerMonth.Size = New System.Drawing.Size(75, 20)
    Me.txtAmountPerMonth.TabIndex = 16
    Me.txtAmountPerMonth.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.txtAmountPerMonth.Tag = "AmountPerMonth"
    Me.txtAmountPerMonth.Text = "$."
    '
    'txtAmountPerWeek
    '
    Me.txtAmountPerWeek.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
    Me.txtAmountPerWeek.InputMask = "$9999.99"
    Me.txtAmountPerWeek.Location = New System.Drawing.Point(400, 84)
    Me.txtAmountPerWeek.Name = "txtAmountPerWeek"
    Me.txtAmountPerWeek.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.txtAmountPerWeek.SelectAllBehavior = Infragistics.Win.UltraWinMaskedEdit.MaskSelectAllBehavior.SelectEnteredCharacters
    Me.txtAmountPerWeek.Size = New System.Drawing.Size(75, 20)
    Me.txtAmountPerWeek.TabIndex = 11
    Me.txtAmountPerWeek.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.txtAmountPerWeek.Tag = "AmountPerWeek"
    Me.txtAmountPerWeek.Text = "$."
    '
    'txtNumberOfWeeksWeekly
    '
    Me.txtNumberOfWeeksWeekly.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
    Me.txtNumberOfWeeksWeekly.InputMask = "99"
    Me.txtNumberOfWeeksWeekly.Location = New System.Drawing.Point(240, 87)
    Me.txtNumberOfWeeksWeekly.Name = "txtNumberOfWeeksWeekly"
    Me.txtNumberOfWeeksWeekly.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.txtNumberOfWeeksWeekly.Size = New System.Drawing.Size(40, 20)
    Me.txtNumberOfWeeksWeekly.TabIndex = 9
    Me.txtNumberOfWeeksWeekly.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.txtNumberOfWeeksWeekly.Tag = "NumberofWeeksWkly"
    '
    'txtNumberOfWeeksHourly
    '
    Me.txtNumberOfWeeksHourly.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
    Me.txtNumberOfWeeksHourly.InputMask = "99"
    Me.txtNumberOfWeeksHourly.Location = New System.Drawing.Point(240, 56)
    Me.txtNumberOfWeeksHourly.Name = "txtNumberOfWeeksHourly"
    Me.txtNumberOfWeeksHourly.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.txtNumberOfWeeksHourly.Size = New System.Drawing.Size(40, 20)
    Me.txtNumberOfWeeksHourly.TabIndex = 6
    Me.txtNumberOfWeeksHourly.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.txtNumberOfWeeksHourly.Tag = "NumberofWeeksHrly"
    '
    'txtHoursPerWeek
    '
    Me.txtHoursPerWeek.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
    Me.txtHoursPerWeek.InputMask = "99"
    Me.txtHoursPerWeek.Location = New System.Drawing.Point(422, 22)
    Me.txtHoursPerWeek.Name = "txtHoursPerWeek"
    Me.txtHoursPerWeek.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.txtHoursPerWeek.Size = New System.Drawing.Size(56, 20)
    Me.txtHoursPerWeek.TabIndex = 4
    Me.txtHoursPerWeek.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.txtHoursPerWeek.Tag = "HoursPerWeek"
    '
    'txtAmountPerHour
    '
    Me.txtAmountPerHour.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
    Me.txtAmountPerHour.InputMask = "$99.99"
    Me.txtAmountPerHour.Location = New System.Drawing.Point(240, 20)
    Me.txtAmountPerHour.Name = "txtAmountPerHour"
    Me.txtAmountPerHour.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.txtAmountPerHour.SelectAllBehavior = Infragistics.Win.UltraWinMaskedEdit.MaskSelectAllBehavior.SelectEnteredCharacters
    Me.txtAmountPerHour.Size = New System.Drawing.Size(75, 20)
    Me.txtAmountPerHour.TabIndex = 2
    Me.txtAmountPerHour.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.txtAmountPerHour.Tag = "AmountPerHour"
    Me.txtAmountPerHour.Text = "$."
    '
    'lblAmtPerMth
    '
    Me.lblAmtPerMth.Location = New System.Drawing.Point(280, 120)
    Me.lblAmtPerMth.Name = "lblAmtPerMth"
    Me.lblAmtPerMth.Size = New System.Drawing.Size(112, 16)
    Me.lblAmtPerMth.TabIndex = 15
    Me.lblAmtPerMth.Text = "Amount per Month"
    Me.lblAmtPerMth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblNumOfMths
    '
    Me.lblNumOfMths.Location = New System.Drawing.Point(128, 120)
    Me.lblNumOfMths.Name = "lblNumOfMths"
    Me.lblNumOfMths.Size = New System.Drawing.Size(104, 16)
    Me.lblNumOfMths.TabIndex = 13
    Me.lblNumOfMths.Text = "Number of Months"
    Me.lblNumOfMths.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblAmtPerYear
    '
    Me.lblAmtPerYear.Location = New System.Drawing.Point(192, 216)
    Me.lblAmtPerYear.Name = "lblAmtPerYear"
    Me.lblAmtPerYear.Size = New System.Drawing.Size(96, 16)
    Me.lblAmtPerYear.TabIndex = 24
    Me.lblAmtPerYear.Text = "Amount per Year"
    Me.lblAmtPerYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblAmtPerPeriod
    '
    Me.lblAmtPerPeriod.Location = New System.Drawing.Point(288, 168)
    Me.lblAmtPerPeriod.Name = "lblAmtPerPeriod"
    Me.lblAmtPerPeriod.Size = New System.Drawing.Size(104, 16)
    Me.lblAmtPerPeriod.TabIndex = 20
    Me.lblAmtPerPeriod.Text = "Amount per Period"
    Me.lblAmtPerPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblNumOfPeriods
    '
    Me.lblNumOfPeriods.Location = New System.Drawing.Point(128, 168)
    Me.lblNumOfPeriods.Name = "lblNumOfPeriods"
    Me.lblNumOfPeriods.Size = New System.Drawing.Size(104, 16)
    Me.lblNumOfPeriods.TabIndex = 18
    Me.lblNumOfPeriods.Text = "Number of Periods"
    Me.lblNumOfPeriods.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblAmtPerWeek
    '
    Me.lblAmtPerWeek.Location = New System.Drawing.Point(296, 88)
    Me.lblAmtPerWeek.Name = "lblAmtPerWeek"
    Me.lblAmtPerWeek.Size = New System.Drawing.Size(96, 16)
    Me.lblAmtPerWeek.TabIndex = 10
    Me.lblAmtPerWeek.Text = "Amount per Week"
    Me.lblAmtPerWeek.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblNumOfWksWeekly
    '
    Me.lblNumOfWksWeekly.Location = New System.Drawing.Point(136, 88)
    Me.lblNumOfWksWeekly.Name = "lblNumOfWksWeekly"
    Me.lblNumOfWksWeekly.Size = New System.Drawing.Size(96, 16)
    Me.lblNumOfWksWeekly.TabIndex = 8
    Me.lblNumOfWksWeekly.Text = "Number of Weeks"
    Me.lblNumOfWksWeekly.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblNumOfWksHourly
    '
    Me.lblNumOfWksHourly.Location = New System.Drawing.Point(136, 56)
    Me.lblNumOfWksHourly.Name = "lblNumOfWksHourly"
    Me.lblNumOfWksHourly.Size = New System.Drawing.Size(96, 16)
    Me.lblNumOfWksHourly.TabIndex = 5
    Me.lblNumOfWksHourly.Text = "Number of Weeks"
    Me.lblNumOfWksHourly.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblHoursPerWk
    '
    Me.lblHoursPerWk.Location = New System.Drawing.Point(328, 24)
    Me.lblHoursPerWk.Name = "lblHoursPerWk"
    Me.lblHoursPerWk.Size = New System.Drawing.Size(88, 16)
    Me.lblHoursPerWk.TabIndex = 3
    Me.lblHoursPerWk.Text = "Hours per Week"
    Me.lblHoursPerWk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblAmtPerHour
    '
    Me.lblAmtPerHour.Location = New System.Drawing.Point(136, 24)
    Me.lblAmtPerHour.Name = "lblAmtPerHour"
    Me.lblAmtPerHour.Size = New System.Drawing.Size(96, 16)
    Me.lblAmtPerHour.TabIndex = 1
    Me.lblAmtPerHour.Text = "Amount per Hour"
    Me.lblAmtPerHour.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'radYearly
    '
    Me.radYearly.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radYearly.Location = New System.Drawing.Point(16, 216)
    Me.radYearly.Name = "radYearly"
    Me.radYearly.Size = New System.Drawing.Size(104, 16)
    Me.radYearly.TabIndex = 23
    Me.radYearly.Text = "Yearly"
    '
    'radsemimonthly
    '
    Me.radsemimonthly.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radsemimonthly.Location = New System.Drawing.Point(16, 184)
    Me.radsemimonthly.Name = "radsemimonthly"
    Me.radsemimonthly.Size = New System.Drawing.Size(104, 16)
    Me.radsemimonthly.TabIndex = 22
    Me.radsemimonthly.Text = "Semi-monthly"
    '
    'radBiweekly
    '
    Me.radBiweekly.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radBiweekly.Location = New System.Drawing.Point(16, 152)
    Me.radBiweekly.Name = "radBiweekly"
    Me.radBiweekly.Size = New System.Drawing.Size(104, 16)
    Me.radBiweekly.TabIndex = 17
    Me.radBiweekly.Text = "Bi-weekly"
    '
    'radMonthly
    '
    Me.radMonthly.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radMonthly.Location = New System.Drawing.Point(16, 120)
    Me.radMonthly.Name = "radMonthly"
    Me.radMonthly.Size = New System.Drawing.Size(104, 16)
    Me.radMonthly.TabIndex = 12
    Me.radMonthly.Text = "Monthly"
    '
    'radWeekly
    '
    Me.radWeekly.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radWeekly.Location = New System.Drawing.Point(16, 88)
    Me.radWeekly.Name = "radWeekly"
    Me.radWeekly.Size = New System.Drawing.Size(104, 16)
    Me.radWeekly.TabIndex = 7
    Me.radWeekly.Text = "Weekly"
    '
    'radHourly
    '
    Me.radHourly.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radHourly.Location = New System.Drawing.Point(16, 24)
    Me.radHourly.Name = "radHourly"
    Me.radHourly.Size = New System.Drawing.Size(104, 16)
    Me.radHourly.TabIndex = 0
    Me.radHourly.Text = "Hourly"
    '
    'btnCancel
    '
    Me.btnCancel.CausesValidation = False
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnCancel.Location = New System.Drawing.Point(432, 344)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(75, 23)
    Me.btnCancel.TabIndex = 6
    Me.btnCancel.Text = "Cancel"
    '
    'btnOK
    '
    Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnOK.Location = New System.Drawing.Point(336, 344)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(75, 23)
    Me.btnOK.TabIndex = 5
    Me.btnOK.Text = "OK"
    '
    'lblTotalAmountPerMonthVal
    '
    Me.lblTotalAmountPerMonthVal.ForeColor = System.Drawing.SystemColors.HotTrack
    Me.lblTotalAmountPerMonthVal.Location = New System.Drawing.Point(423, 296)
    Me.lblTotalAmountPerMonthVal.Name = "lblTotalAmountPerMonthVal"
    Me.lblTotalAmountPerMonthVal.Size = New System.Drawing.Size(81, 16)
    Me.lblTotalAmountPerMonthVal.TabIndex = 4
    Me.lblTotalAmountPerMonthVal.Text = "$0"
    Me.lblTotalAmountPerMonthVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblTotalAmtPerMonthText
    '
    Me.lblTotalAmtPerMonthText.Location = New System.Drawing.Point(299, 296)
    Me.lblTotalAmtPerMonthText.Name = "lblTotalAmtPerMonthText"
    Me.lblTotalAmtPerMonthText.Size = New System.Drawing.Size(128, 16)
    Me.lblTotalAmtPerMonthText.TabIndex = 3
    Me.lblTotalAmtPerMonthText.Text = "Total Amount per Month"
    '
    'lblProofofIncome
    '
    Me.lblProofofIncome.Location = New System.Drawing.Point(19, 296)
    Me.lblProofofIncome.Name = "lblProofofIncome"
    Me.lblProofofIncome.Size = New System.Drawing.Size(96, 16)
    Me.lblProofofIncome.TabIndex = 1
    Me.lblProofofIncome.Text = "Proof of Income"
    Me.lblProofofIncome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'cboProofOfIncome
    '
    Me.cboProofOfIncome.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboProofOfIncome.Items.AddRange(New Object() {""})
    Me.cboProofOfIncome.Location = New System.Drawing.Point(123, 296)
    Me.cboProofOfIncome.Name = "cboProofOfIncome"
    Me.cboProofOfIncome.Size = New System.Drawing.Size(160, 21)
    Me.cboProofOfIncome.TabIndex = 2
    '
    'frmAddIncomeLineItem
    '
    Me.AcceptButton = Me.btnOK
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(512, 373)
    Me.Controls.Add(Me.cboProofOfIncome)
    Me.Controls.Add(Me.lblProofofIncome)
    Me.Controls.Add(Me.lblTotalAmountPerMonthVal)
    Me.Controls.Add(Me.lblTotalAmtPerMonthText)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.btnOK)
    Me.Controls.Add(Me.grpPaymentFreq)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmAddIncomeLineItem"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.grpPaymentFreq.ResumeLayout(False)
    Me.grpPaymentFreq.PerformLayout()
    Me.ResumeLayout(False)

  End Sub

#End Region
End Class
