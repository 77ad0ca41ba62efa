Partial Class ctlDietIntake
    Inherits ctlParticipantControlBase

    'UserControl1 overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboHaveYouThoughtAboutBreastfeeding As System.Windows.Forms.ComboBox
    Friend WithEvents lblHaveYouThoughtAboutBreastfeeding As System.Windows.Forms.Label
    Friend WithEvents grpDietIntakeResponse As WIC.Windows.Common.GroupBox
    Friend WithEvents dgDietIntakeResponse As WIC.Windows.Common.DataGrid
    Friend WithEvents grpContacts As WIC.Windows.Common.GroupBox
    Friend WithEvents dgContacts As WIC.Windows.Common.DataGrid
    Friend WithEvents btnAddDietIntake As System.Windows.Forms.Button
    Friend WithEvents uccContactDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents chkEatNonfoodItems As System.Windows.Forms.CheckBox
    Friend WithEvents lblBreastfeeding As System.Windows.Forms.Label
    Friend WithEvents chkIronSupplements As System.Windows.Forms.CheckBox
    Friend WithEvents lblFormula As System.Windows.Forms.Label
    Friend WithEvents txtFormulaOzsDay As System.Windows.Forms.TextBox
    Friend WithEvents lblContactDate As System.Windows.Forms.Label
    Friend WithEvents txtBreastFeedTimesDay As System.Windows.Forms.TextBox
    Friend WithEvents chkVitamins As System.Windows.Forms.CheckBox
    Friend WithEvents chkSpecialDiet As System.Windows.Forms.CheckBox
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents chkReferBFCounselor As System.Windows.Forms.CheckBox
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlDietIntake))
        Me.cboHaveYouThoughtAboutBreastfeeding = New System.Windows.Forms.ComboBox
        Me.lblHaveYouThoughtAboutBreastfeeding = New System.Windows.Forms.Label
        Me.grpDietIntakeResponse = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgDietIntakeResponse = New WIC.Windows.Common.DataGrid
        Me.grpContacts = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgContacts = New WIC.Windows.Common.DataGrid
        Me.btnAddDietIntake = New System.Windows.Forms.Button
        Me.uccContactDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.chkEatNonfoodItems = New System.Windows.Forms.CheckBox
        Me.lblBreastfeeding = New System.Windows.Forms.Label
        Me.chkIronSupplements = New System.Windows.Forms.CheckBox
        Me.lblFormula = New System.Windows.Forms.Label
        Me.txtFormulaOzsDay = New System.Windows.Forms.TextBox
        Me.lblContactDate = New System.Windows.Forms.Label
        Me.txtBreastFeedTimesDay = New System.Windows.Forms.TextBox
        Me.chkVitamins = New System.Windows.Forms.CheckBox
        Me.chkSpecialDiet = New System.Windows.Forms.CheckBox
        Me.btnEdit = New System.Windows.Forms.Button
        Me.chkReferBFCounselor = New System.Windows.Forms.CheckBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpDietIntakeResponse.SuspendLayout()
        CType(Me.dgDietIntakeResponse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpContacts.SuspendLayout()
        CType(Me.dgContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccContactDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboHaveYouThoughtAboutBreastfeeding
        '
        Me.cboHaveYouThoughtAboutBreastfeeding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHaveYouThoughtAboutBreastfeeding.Location = New System.Drawing.Point(526, 264)
        Me.cboHaveYouThoughtAboutBreastfeeding.Name = "cboHaveYouThoughtAboutBreastfeeding"
        Me.cboHaveYouThoughtAboutBreastfeeding.Size = New System.Drawing.Size(152, 21)
        Me.cboHaveYouThoughtAboutBreastfeeding.TabIndex = 83
        '
        'lblHaveYouThoughtAboutBreastfeeding
        '
        Me.lblHaveYouThoughtAboutBreastfeeding.Location = New System.Drawing.Point(318, 264)
        Me.lblHaveYouThoughtAboutBreastfeeding.Name = "lblHaveYouThoughtAboutBreastfeeding"
        Me.lblHaveYouThoughtAboutBreastfeeding.Size = New System.Drawing.Size(204, 23)
        Me.lblHaveYouThoughtAboutBreastfeeding.TabIndex = 82
        Me.lblHaveYouThoughtAboutBreastfeeding.Text = "Have you thought about breastfeeding?"
        Me.lblHaveYouThoughtAboutBreastfeeding.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpDietIntakeResponse
        '
        Me.grpDietIntakeResponse.Controls.Add(Me.dgDietIntakeResponse)
        Me.grpDietIntakeResponse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDietIntakeResponse.Location = New System.Drawing.Point(318, 8)
        Me.grpDietIntakeResponse.Name = "grpDietIntakeResponse"
        Me.grpDietIntakeResponse.Size = New System.Drawing.Size(428, 216)
        Me.grpDietIntakeResponse.TabIndex = 71
        Me.grpDietIntakeResponse.TabStop = False
        Me.grpDietIntakeResponse.Text = "Diet Intake Response"
        '
        'dgDietIntakeResponse
        '
        Me.dgDietIntakeResponse.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgDietIntakeResponse.CaptionVisible = False
        Me.dgDietIntakeResponse.DataMember = ""
        Me.dgDietIntakeResponse.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgDietIntakeResponse.Location = New System.Drawing.Point(4, 16)
        Me.dgDietIntakeResponse.Name = "dgDietIntakeResponse"
        Me.dgDietIntakeResponse.ReadOnly = True
        Me.dgDietIntakeResponse.Size = New System.Drawing.Size(420, 193)
        Me.dgDietIntakeResponse.TabIndex = 1
        '
        'grpContacts
        '
        Me.grpContacts.Controls.Add(Me.dgContacts)
        Me.grpContacts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpContacts.Location = New System.Drawing.Point(10, 8)
        Me.grpContacts.Name = "grpContacts"
        Me.grpContacts.Size = New System.Drawing.Size(296, 364)
        Me.grpContacts.TabIndex = 70
        Me.grpContacts.TabStop = False
        Me.grpContacts.Text = "Contacts"
        '
        'dgContacts
        '
        Me.dgContacts.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgContacts.CaptionVisible = False
        Me.dgContacts.DataMember = ""
        Me.dgContacts.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgContacts.Location = New System.Drawing.Point(4, 16)
        Me.dgContacts.Name = "dgContacts"
        Me.dgContacts.Size = New System.Drawing.Size(288, 344)
        Me.dgContacts.TabIndex = 0
        '
        'btnAddDietIntake
        '
        Me.btnAddDietIntake.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddDietIntake.Location = New System.Drawing.Point(568, 392)
        Me.btnAddDietIntake.Name = "btnAddDietIntake"
        Me.btnAddDietIntake.TabIndex = 67
        Me.btnAddDietIntake.Text = "&Add"
        '
        'uccContactDate
        '
        DateButton1.Caption = "Today"
        Me.uccContactDate.DateButtons.Add(DateButton1)
        Me.uccContactDate.Location = New System.Drawing.Point(526, 232)
        Me.uccContactDate.Name = "uccContactDate"
        Me.uccContactDate.NonAutoSizeHeight = 23
        Me.uccContactDate.NullDateLabel = ""
        Me.uccContactDate.Size = New System.Drawing.Size(90, 21)
        Me.uccContactDate.TabIndex = 81
        Me.uccContactDate.Tag = "ContactDate"
        Me.uccContactDate.Value = resources.GetObject("uccContactDate.Value")
        '
        'chkEatNonfoodItems
        '
        Me.chkEatNonfoodItems.Enabled = False
        Me.chkEatNonfoodItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEatNonfoodItems.Location = New System.Drawing.Point(394, 320)
        Me.chkEatNonfoodItems.Name = "chkEatNonfoodItems"
        Me.chkEatNonfoodItems.Size = New System.Drawing.Size(128, 24)
        Me.chkEatNonfoodItems.TabIndex = 76
        Me.chkEatNonfoodItems.Text = "Eating Non-food Items"
        '
        'lblBreastfeeding
        '
        Me.lblBreastfeeding.Enabled = False
        Me.lblBreastfeeding.Location = New System.Drawing.Point(390, 288)
        Me.lblBreastfeeding.Name = "lblBreastfeeding"
        Me.lblBreastfeeding.Size = New System.Drawing.Size(132, 23)
        Me.lblBreastfeeding.TabIndex = 72
        Me.lblBreastfeeding.Text = "Breastfeeding Times/Day"
        Me.lblBreastfeeding.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkIronSupplements
        '
        Me.chkIronSupplements.Enabled = False
        Me.chkIronSupplements.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIronSupplements.Location = New System.Drawing.Point(526, 344)
        Me.chkIronSupplements.Name = "chkIronSupplements"
        Me.chkIronSupplements.Size = New System.Drawing.Size(128, 24)
        Me.chkIronSupplements.TabIndex = 79
        Me.chkIronSupplements.Text = "Iron Supplements"
        '
        'lblFormula
        '
        Me.lblFormula.Enabled = False
        Me.lblFormula.Location = New System.Drawing.Point(554, 288)
        Me.lblFormula.Name = "lblFormula"
        Me.lblFormula.Size = New System.Drawing.Size(96, 23)
        Me.lblFormula.TabIndex = 74
        Me.lblFormula.Text = "Formula (Oz/Day)"
        Me.lblFormula.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFormulaOzsDay
        '
        Me.txtFormulaOzsDay.Enabled = False
        Me.txtFormulaOzsDay.Location = New System.Drawing.Point(654, 288)
        Me.txtFormulaOzsDay.Name = "txtFormulaOzsDay"
        Me.txtFormulaOzsDay.Size = New System.Drawing.Size(24, 20)
        Me.txtFormulaOzsDay.TabIndex = 75
        Me.txtFormulaOzsDay.Text = ""
        '
        'lblContactDate
        '
        Me.lblContactDate.Location = New System.Drawing.Point(450, 232)
        Me.lblContactDate.Name = "lblContactDate"
        Me.lblContactDate.Size = New System.Drawing.Size(72, 23)
        Me.lblContactDate.TabIndex = 80
        Me.lblContactDate.Text = "Contact Date"
        Me.lblContactDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBreastFeedTimesDay
        '
        Me.txtBreastFeedTimesDay.Enabled = False
        Me.txtBreastFeedTimesDay.Location = New System.Drawing.Point(526, 288)
        Me.txtBreastFeedTimesDay.Name = "txtBreastFeedTimesDay"
        Me.txtBreastFeedTimesDay.Size = New System.Drawing.Size(24, 20)
        Me.txtBreastFeedTimesDay.TabIndex = 73
        Me.txtBreastFeedTimesDay.Text = ""
        '
        'chkVitamins
        '
        Me.chkVitamins.Enabled = False
        Me.chkVitamins.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkVitamins.Location = New System.Drawing.Point(394, 344)
        Me.chkVitamins.Name = "chkVitamins"
        Me.chkVitamins.Size = New System.Drawing.Size(128, 24)
        Me.chkVitamins.TabIndex = 78
        Me.chkVitamins.Text = "Vitamins"
        '
        'chkSpecialDiet
        '
        Me.chkSpecialDiet.Enabled = False
        Me.chkSpecialDiet.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSpecialDiet.Location = New System.Drawing.Point(526, 320)
        Me.chkSpecialDiet.Name = "chkSpecialDiet"
        Me.chkSpecialDiet.Size = New System.Drawing.Size(128, 24)
        Me.chkSpecialDiet.TabIndex = 77
        Me.chkSpecialDiet.Text = "Special Diet/Formula"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(664, 392)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 84
        Me.btnEdit.Text = "&Edit"
        '
        'chkReferBFCounselor
        '
        Me.chkReferBFCounselor.Enabled = False
        Me.chkReferBFCounselor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkReferBFCounselor.Location = New System.Drawing.Point(394, 368)
        Me.chkReferBFCounselor.Name = "chkReferBFCounselor"
        Me.chkReferBFCounselor.Size = New System.Drawing.Size(190, 24)
        Me.chkReferBFCounselor.TabIndex = 85
        Me.chkReferBFCounselor.Text = "Refer to Breastfeeding Counselor "
        '
        'ctlDietIntake
        '
        Me.Controls.Add(Me.chkReferBFCounselor)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.cboHaveYouThoughtAboutBreastfeeding)
        Me.Controls.Add(Me.lblHaveYouThoughtAboutBreastfeeding)
        Me.Controls.Add(Me.grpDietIntakeResponse)
        Me.Controls.Add(Me.grpContacts)
        Me.Controls.Add(Me.btnAddDietIntake)
        Me.Controls.Add(Me.uccContactDate)
        Me.Controls.Add(Me.chkEatNonfoodItems)
        Me.Controls.Add(Me.lblBreastfeeding)
        Me.Controls.Add(Me.chkIronSupplements)
        Me.Controls.Add(Me.lblFormula)
        Me.Controls.Add(Me.txtFormulaOzsDay)
        Me.Controls.Add(Me.lblContactDate)
        Me.Controls.Add(Me.txtBreastFeedTimesDay)
        Me.Controls.Add(Me.chkVitamins)
        Me.Controls.Add(Me.chkSpecialDiet)
        Me.HelpProvider1.SetHelpKeyword(Me, "common\Diet_Intake_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "ctlDietIntake"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(756, 424)
        Me.grpDietIntakeResponse.ResumeLayout(False)
        CType(Me.dgDietIntakeResponse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpContacts.ResumeLayout(False)
        CType(Me.dgContacts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccContactDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
