<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDietIntakeContact
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents chkVitamins As System.Windows.Forms.CheckBox
    Friend WithEvents chkSpecialDiet As System.Windows.Forms.CheckBox
    Friend WithEvents chkIronSupplements As System.Windows.Forms.CheckBox
    Friend WithEvents chkEatNonfoodItems As System.Windows.Forms.CheckBox
    Friend WithEvents lblContactDate As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblAgeCategory As System.Windows.Forms.Label
    Friend WithEvents lblBreastfeeding As System.Windows.Forms.Label
    Friend WithEvents lblFormula As System.Windows.Forms.Label
    Friend WithEvents grpDietIntakeResponse As WIC.Windows.Common.GroupBox
    Friend WithEvents dgDietIntakeResponse As WIC.Windows.Common.DataGrid
    Friend WithEvents cboHaveYouThoughtAboutBreastfeeding As System.Windows.Forms.ComboBox
    Friend WithEvents lblHaveYouThoughtAboutBreastfeeding As System.Windows.Forms.Label
    Friend WithEvents umeFormulaOzsDay As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeBreastFeedTimesDay As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents uccContactDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents chkReferBFCounselor As System.Windows.Forms.CheckBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDietIntakeContact))
        Me.umeFormulaOzsDay = New WIC.Windows.Common.UltraMaskedEditControl()
        Me.umeBreastFeedTimesDay = New WIC.Windows.Common.UltraMaskedEditControl()
        Me.chkVitamins = New System.Windows.Forms.CheckBox()
        Me.chkSpecialDiet = New System.Windows.Forms.CheckBox()
        Me.chkIronSupplements = New System.Windows.Forms.CheckBox()
        Me.chkEatNonfoodItems = New System.Windows.Forms.CheckBox()
        Me.lblBreastfeeding = New System.Windows.Forms.Label()
        Me.lblFormula = New System.Windows.Forms.Label()
        Me.lblContactDate = New System.Windows.Forms.Label()
        Me.grpDietIntakeResponse = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgDietIntakeResponse = New WIC.Windows.Common.DataGrid()
        Me.lblAgeCategory = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cboHaveYouThoughtAboutBreastfeeding = New System.Windows.Forms.ComboBox()
        Me.lblHaveYouThoughtAboutBreastfeeding = New System.Windows.Forms.Label()
        Me.uccContactDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.chkReferBFCounselor = New System.Windows.Forms.CheckBox()
        Me.grpDietIntakeResponse.SuspendLayout()
        CType(Me.dgDietIntakeResponse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccContactDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'umeFormulaOzsDay
        '
        Me.umeFormulaOzsDay.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeFormulaOzsDay.Enabled = False
        Me.umeFormulaOzsDay.InputMask = "99"
        Me.umeFormulaOzsDay.Location = New System.Drawing.Point(344, 296)
        Me.umeFormulaOzsDay.Name = "umeFormulaOzsDay"
        Me.umeFormulaOzsDay.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeFormulaOzsDay.Size = New System.Drawing.Size(24, 20)
        Me.umeFormulaOzsDay.TabIndex = 4
        Me.umeFormulaOzsDay.Tag = "FormulaOzsDay"
        '
        'umeBreastFeedTimesDay
        '
        Me.umeBreastFeedTimesDay.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeBreastFeedTimesDay.Enabled = False
        Me.umeBreastFeedTimesDay.InputMask = "99"
        Me.umeBreastFeedTimesDay.Location = New System.Drawing.Point(216, 296)
        Me.umeBreastFeedTimesDay.Name = "umeBreastFeedTimesDay"
        Me.umeBreastFeedTimesDay.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeBreastFeedTimesDay.Size = New System.Drawing.Size(24, 20)
        Me.umeBreastFeedTimesDay.TabIndex = 3
        Me.umeBreastFeedTimesDay.Tag = "BreastFeedTimesDay"
        '
        'chkVitamins
        '
        Me.chkVitamins.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkVitamins.Location = New System.Drawing.Point(84, 352)
        Me.chkVitamins.Name = "chkVitamins"
        Me.chkVitamins.Size = New System.Drawing.Size(128, 24)
        Me.chkVitamins.TabIndex = 7
        Me.chkVitamins.Text = "Vitamins"
        '
        'chkSpecialDiet
        '
        Me.chkSpecialDiet.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSpecialDiet.Location = New System.Drawing.Point(216, 324)
        Me.chkSpecialDiet.Name = "chkSpecialDiet"
        Me.chkSpecialDiet.Size = New System.Drawing.Size(128, 24)
        Me.chkSpecialDiet.TabIndex = 6
        Me.chkSpecialDiet.Text = "Special Diet/Formula"
        '
        'chkIronSupplements
        '
        Me.chkIronSupplements.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIronSupplements.Location = New System.Drawing.Point(216, 352)
        Me.chkIronSupplements.Name = "chkIronSupplements"
        Me.chkIronSupplements.Size = New System.Drawing.Size(128, 24)
        Me.chkIronSupplements.TabIndex = 8
        Me.chkIronSupplements.Text = "Iron Supplements"
        '
        'chkEatNonfoodItems
        '
        Me.chkEatNonfoodItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEatNonfoodItems.Location = New System.Drawing.Point(84, 324)
        Me.chkEatNonfoodItems.Name = "chkEatNonfoodItems"
        Me.chkEatNonfoodItems.Size = New System.Drawing.Size(128, 24)
        Me.chkEatNonfoodItems.TabIndex = 5
        Me.chkEatNonfoodItems.Text = "Eating Non-food Items"
        '
        'lblBreastfeeding
        '
        Me.lblBreastfeeding.Enabled = False
        Me.lblBreastfeeding.Location = New System.Drawing.Point(80, 296)
        Me.lblBreastfeeding.Name = "lblBreastfeeding"
        Me.lblBreastfeeding.Size = New System.Drawing.Size(132, 23)
        Me.lblBreastfeeding.TabIndex = 14
        Me.lblBreastfeeding.Text = "Breastfeeding Times/Day"
        Me.lblBreastfeeding.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFormula
        '
        Me.lblFormula.Enabled = False
        Me.lblFormula.Location = New System.Drawing.Point(244, 296)
        Me.lblFormula.Name = "lblFormula"
        Me.lblFormula.Size = New System.Drawing.Size(96, 23)
        Me.lblFormula.TabIndex = 15
        Me.lblFormula.Text = "Formula (Oz/Day)"
        Me.lblFormula.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblContactDate
        '
        Me.lblContactDate.Location = New System.Drawing.Point(8, 12)
        Me.lblContactDate.Name = "lblContactDate"
        Me.lblContactDate.Size = New System.Drawing.Size(72, 23)
        Me.lblContactDate.TabIndex = 0
        Me.lblContactDate.Text = "Contact Date"
        Me.lblContactDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpDietIntakeResponse
        '
        Me.grpDietIntakeResponse.Controls.Add(Me.dgDietIntakeResponse)
        Me.grpDietIntakeResponse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDietIntakeResponse.Location = New System.Drawing.Point(8, 40)
        Me.grpDietIntakeResponse.Name = "grpDietIntakeResponse"
        Me.grpDietIntakeResponse.Size = New System.Drawing.Size(428, 216)
        Me.grpDietIntakeResponse.TabIndex = 1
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
        Me.dgDietIntakeResponse.Mode = WIC.Windows.Common.SelectionMode.Regular
        Me.dgDietIntakeResponse.Name = "dgDietIntakeResponse"
        Me.dgDietIntakeResponse.RowHeadersVisible = False
        Me.dgDietIntakeResponse.RowHeaderWidth = 0
        Me.dgDietIntakeResponse.Size = New System.Drawing.Size(420, 193)
        Me.dgDietIntakeResponse.TabIndex = 0
        Me.dgDietIntakeResponse.Tag = "DietIntake"
        '
        'lblAgeCategory
        '
        Me.lblAgeCategory.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblAgeCategory.Location = New System.Drawing.Point(184, 12)
        Me.lblAgeCategory.Name = "lblAgeCategory"
        Me.lblAgeCategory.Size = New System.Drawing.Size(244, 23)
        Me.lblAgeCategory.TabIndex = 0
        Me.lblAgeCategory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(280, 404)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(360, 404)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        '
        'cboHaveYouThoughtAboutBreastfeeding
        '
        Me.cboHaveYouThoughtAboutBreastfeeding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHaveYouThoughtAboutBreastfeeding.Location = New System.Drawing.Point(216, 268)
        Me.cboHaveYouThoughtAboutBreastfeeding.Name = "cboHaveYouThoughtAboutBreastfeeding"
        Me.cboHaveYouThoughtAboutBreastfeeding.Size = New System.Drawing.Size(152, 21)
        Me.cboHaveYouThoughtAboutBreastfeeding.TabIndex = 2
        Me.cboHaveYouThoughtAboutBreastfeeding.Tag = "HaveYouThoughtAboutBreastfeeding"
        '
        'lblHaveYouThoughtAboutBreastfeeding
        '
        Me.lblHaveYouThoughtAboutBreastfeeding.Location = New System.Drawing.Point(8, 268)
        Me.lblHaveYouThoughtAboutBreastfeeding.Name = "lblHaveYouThoughtAboutBreastfeeding"
        Me.lblHaveYouThoughtAboutBreastfeeding.Size = New System.Drawing.Size(204, 23)
        Me.lblHaveYouThoughtAboutBreastfeeding.TabIndex = 0
        Me.lblHaveYouThoughtAboutBreastfeeding.Text = "Have you thought about breastfeeding?"
        Me.lblHaveYouThoughtAboutBreastfeeding.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccContactDate
        '
        DateButton1.Caption = "Today"
        Me.uccContactDate.DateButtons.Add(DateButton1)
        Me.uccContactDate.Location = New System.Drawing.Point(88, 12)
        Me.uccContactDate.Name = "uccContactDate"
        Me.uccContactDate.NonAutoSizeHeight = 23
        Me.uccContactDate.Size = New System.Drawing.Size(84, 21)
        Me.uccContactDate.TabIndex = 0
        Me.uccContactDate.Tag = "ContactDate"
        Me.uccContactDate.Value = resources.GetObject("uccContactDate.Value")
        '
        'chkReferBFCounselor
        '
        Me.chkReferBFCounselor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkReferBFCounselor.Location = New System.Drawing.Point(83, 380)
        Me.chkReferBFCounselor.Name = "chkReferBFCounselor"
        Me.chkReferBFCounselor.Size = New System.Drawing.Size(185, 24)
        Me.chkReferBFCounselor.TabIndex = 9
        Me.chkReferBFCounselor.Text = "Refer to Breastfeeding Counselor "
        '
        'frmDietIntakeContact
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(442, 436)
        Me.Controls.Add(Me.chkReferBFCounselor)
        Me.Controls.Add(Me.uccContactDate)
        Me.Controls.Add(Me.cboHaveYouThoughtAboutBreastfeeding)
        Me.Controls.Add(Me.lblHaveYouThoughtAboutBreastfeeding)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblAgeCategory)
        Me.Controls.Add(Me.umeFormulaOzsDay)
        Me.Controls.Add(Me.umeBreastFeedTimesDay)
        Me.Controls.Add(Me.chkVitamins)
        Me.Controls.Add(Me.chkSpecialDiet)
        Me.Controls.Add(Me.chkIronSupplements)
        Me.Controls.Add(Me.chkEatNonfoodItems)
        Me.Controls.Add(Me.lblBreastfeeding)
        Me.Controls.Add(Me.lblFormula)
        Me.Controls.Add(Me.grpDietIntakeResponse)
        Me.Controls.Add(Me.lblContactDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDietIntakeContact"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Diet Intake Information"
        Me.grpDietIntakeResponse.ResumeLayout(False)
        CType(Me.dgDietIntakeResponse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccContactDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
