<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateRiskFactor
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtRiskFactorId As System.Windows.Forms.TextBox
    Friend WithEvents txtDfpPriority As System.Windows.Forms.TextBox
    Friend WithEvents txtPriority As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblPriority As System.Windows.Forms.Label
    Friend WithEvents lblRiskFactorId As System.Windows.Forms.Label
    Friend WithEvents lblDfpPriority As System.Windows.Forms.Label
    Friend WithEvents lblDefaultFoodPackageId As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblAgeCategoryId As System.Windows.Forms.Label
    Friend WithEvents lblWicStatus As System.Windows.Forms.Label
    Friend WithEvents chkHighRisk As System.Windows.Forms.CheckBox
    Friend WithEvents cboFoodPackageId As System.Windows.Forms.ComboBox
    Friend WithEvents lblDefaultAssesment As System.Windows.Forms.Label
    Friend WithEvents txtDefaultAssessment As System.Windows.Forms.TextBox
    Friend WithEvents lblDefaultPlan As System.Windows.Forms.Label
    Friend WithEvents txtDefaultPlan As System.Windows.Forms.TextBox
    Friend WithEvents cboAssignmentMethod As System.Windows.Forms.ComboBox
    Friend WithEvents lblAssignmentMethod As System.Windows.Forms.Label
    Friend WithEvents lblActiveDate As System.Windows.Forms.Label
    Friend WithEvents uccActiveDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblInactiveDate As System.Windows.Forms.Label
    Friend WithEvents uccInactiveDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents cboWICStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cboAgeCategory As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents cboBreastfeedingAmount As System.Windows.Forms.ComboBox
    Friend WithEvents btnEditHRThreshold As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboBreastfeedingAmount2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblBFAmount As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdateRiskFactor))
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.txtDfpPriority = New System.Windows.Forms.TextBox
        Me.txtRiskFactorId = New System.Windows.Forms.TextBox
        Me.txtPriority = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblPriority = New System.Windows.Forms.Label
        Me.lblRiskFactorId = New System.Windows.Forms.Label
        Me.lblDfpPriority = New System.Windows.Forms.Label
        Me.lblDefaultFoodPackageId = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblAgeCategoryId = New System.Windows.Forms.Label
        Me.lblWicStatus = New System.Windows.Forms.Label
        Me.chkHighRisk = New System.Windows.Forms.CheckBox
        Me.cboFoodPackageId = New System.Windows.Forms.ComboBox
        Me.lblDefaultAssesment = New System.Windows.Forms.Label
        Me.txtDefaultAssessment = New System.Windows.Forms.TextBox
        Me.lblDefaultPlan = New System.Windows.Forms.Label
        Me.txtDefaultPlan = New System.Windows.Forms.TextBox
        Me.cboAssignmentMethod = New System.Windows.Forms.ComboBox
        Me.lblAssignmentMethod = New System.Windows.Forms.Label
        Me.lblActiveDate = New System.Windows.Forms.Label
        Me.uccActiveDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.uccInactiveDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblInactiveDate = New System.Windows.Forms.Label
        Me.cboWICStatus = New System.Windows.Forms.ComboBox
        Me.cboAgeCategory = New System.Windows.Forms.ComboBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnEditHRThreshold = New System.Windows.Forms.Button
        Me.cboBreastfeedingAmount = New System.Windows.Forms.ComboBox
        Me.lblBFAmount = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboBreastfeedingAmount2 = New System.Windows.Forms.ComboBox
        CType(Me.uccActiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccInactiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(532, 524)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(448, 524)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 16
        Me.btnOK.Text = "OK"
        '
        'txtDfpPriority
        '
        Me.txtDfpPriority.Location = New System.Drawing.Point(144, 324)
        Me.txtDfpPriority.MaxLength = 1
        Me.txtDfpPriority.Name = "txtDfpPriority"
        Me.txtDfpPriority.Size = New System.Drawing.Size(28, 20)
        Me.txtDfpPriority.TabIndex = 13
        Me.txtDfpPriority.Tag = "DFPPriority"
        '
        'txtRiskFactorId
        '
        Me.txtRiskFactorId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRiskFactorId.Location = New System.Drawing.Point(144, 12)
        Me.txtRiskFactorId.MaxLength = 6
        Me.txtRiskFactorId.Name = "txtRiskFactorId"
        Me.txtRiskFactorId.Size = New System.Drawing.Size(64, 20)
        Me.txtRiskFactorId.TabIndex = 0
        Me.txtRiskFactorId.Tag = "RiskFactorId"
        '
        'txtPriority
        '
        Me.txtPriority.Location = New System.Drawing.Point(144, 145)
        Me.txtPriority.MaxLength = 1
        Me.txtPriority.Name = "txtPriority"
        Me.txtPriority.Size = New System.Drawing.Size(28, 20)
        Me.txtPriority.TabIndex = 5
        Me.txtPriority.Tag = "Priority"
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(8, 196)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(132, 20)
        Me.lblDescription.TabIndex = 9
        Me.lblDescription.Text = "Description"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPriority
        '
        Me.lblPriority.Location = New System.Drawing.Point(8, 145)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(132, 20)
        Me.lblPriority.TabIndex = 6
        Me.lblPriority.Text = "Priority"
        Me.lblPriority.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRiskFactorId
        '
        Me.lblRiskFactorId.Location = New System.Drawing.Point(8, 12)
        Me.lblRiskFactorId.Name = "lblRiskFactorId"
        Me.lblRiskFactorId.Size = New System.Drawing.Size(132, 20)
        Me.lblRiskFactorId.TabIndex = 0
        Me.lblRiskFactorId.Text = "Risk Factor ID"
        Me.lblRiskFactorId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDfpPriority
        '
        Me.lblDfpPriority.Location = New System.Drawing.Point(8, 324)
        Me.lblDfpPriority.Name = "lblDfpPriority"
        Me.lblDfpPriority.Size = New System.Drawing.Size(132, 20)
        Me.lblDfpPriority.TabIndex = 19
        Me.lblDfpPriority.Text = "DFP Priority"
        Me.lblDfpPriority.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDefaultFoodPackageId
        '
        Me.lblDefaultFoodPackageId.Location = New System.Drawing.Point(8, 300)
        Me.lblDefaultFoodPackageId.Name = "lblDefaultFoodPackageId"
        Me.lblDefaultFoodPackageId.Size = New System.Drawing.Size(132, 20)
        Me.lblDefaultFoodPackageId.TabIndex = 17
        Me.lblDefaultFoodPackageId.Text = "Default Food Package ID"
        Me.lblDefaultFoodPackageId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(144, 196)
        Me.txtDescription.MaxLength = 60
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(464, 20)
        Me.txtDescription.TabIndex = 8
        Me.txtDescription.Tag = "Description"
        '
        'lblAgeCategoryId
        '
        Me.lblAgeCategoryId.Location = New System.Drawing.Point(8, 61)
        Me.lblAgeCategoryId.Name = "lblAgeCategoryId"
        Me.lblAgeCategoryId.Size = New System.Drawing.Size(132, 20)
        Me.lblAgeCategoryId.TabIndex = 4
        Me.lblAgeCategoryId.Text = "Age Category ID"
        Me.lblAgeCategoryId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWicStatus
        '
        Me.lblWicStatus.Location = New System.Drawing.Point(8, 36)
        Me.lblWicStatus.Name = "lblWicStatus"
        Me.lblWicStatus.Size = New System.Drawing.Size(132, 20)
        Me.lblWicStatus.TabIndex = 2
        Me.lblWicStatus.Text = "WIC Category"
        Me.lblWicStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkHighRisk
        '
        Me.chkHighRisk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkHighRisk.Location = New System.Drawing.Point(144, 168)
        Me.chkHighRisk.Name = "chkHighRisk"
        Me.chkHighRisk.Size = New System.Drawing.Size(80, 24)
        Me.chkHighRisk.TabIndex = 7
        Me.chkHighRisk.Tag = "HighRisk"
        Me.chkHighRisk.Text = "High Risk"
        '
        'cboFoodPackageId
        '
        Me.cboFoodPackageId.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFoodPackageId.Location = New System.Drawing.Point(144, 300)
        Me.cboFoodPackageId.Name = "cboFoodPackageId"
        Me.cboFoodPackageId.Size = New System.Drawing.Size(464, 21)
        Me.cboFoodPackageId.TabIndex = 12
        Me.cboFoodPackageId.Tag = "FoodPackageId"
        '
        'lblDefaultAssesment
        '
        Me.lblDefaultAssesment.Location = New System.Drawing.Point(8, 348)
        Me.lblDefaultAssesment.Name = "lblDefaultAssesment"
        Me.lblDefaultAssesment.Size = New System.Drawing.Size(132, 20)
        Me.lblDefaultAssesment.TabIndex = 21
        Me.lblDefaultAssesment.Text = "Default Assessment"
        Me.lblDefaultAssesment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDefaultAssessment
        '
        Me.txtDefaultAssessment.AcceptsReturn = True
        Me.txtDefaultAssessment.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDefaultAssessment.Location = New System.Drawing.Point(144, 348)
        Me.txtDefaultAssessment.MaxLength = 4000
        Me.txtDefaultAssessment.Multiline = True
        Me.txtDefaultAssessment.Name = "txtDefaultAssessment"
        Me.txtDefaultAssessment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDefaultAssessment.Size = New System.Drawing.Size(460, 76)
        Me.txtDefaultAssessment.TabIndex = 14
        Me.txtDefaultAssessment.Tag = "DefaultAssessment"
        '
        'lblDefaultPlan
        '
        Me.lblDefaultPlan.Location = New System.Drawing.Point(8, 432)
        Me.lblDefaultPlan.Name = "lblDefaultPlan"
        Me.lblDefaultPlan.Size = New System.Drawing.Size(132, 20)
        Me.lblDefaultPlan.TabIndex = 23
        Me.lblDefaultPlan.Text = "Default Plan"
        Me.lblDefaultPlan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDefaultPlan
        '
        Me.txtDefaultPlan.AcceptsReturn = True
        Me.txtDefaultPlan.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDefaultPlan.Location = New System.Drawing.Point(144, 432)
        Me.txtDefaultPlan.MaxLength = 4000
        Me.txtDefaultPlan.Multiline = True
        Me.txtDefaultPlan.Name = "txtDefaultPlan"
        Me.txtDefaultPlan.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDefaultPlan.Size = New System.Drawing.Size(460, 76)
        Me.txtDefaultPlan.TabIndex = 15
        Me.txtDefaultPlan.Tag = "DefaultPlan"
        '
        'cboAssignmentMethod
        '
        Me.cboAssignmentMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAssignmentMethod.Location = New System.Drawing.Point(143, 220)
        Me.cboAssignmentMethod.Name = "cboAssignmentMethod"
        Me.cboAssignmentMethod.Size = New System.Drawing.Size(464, 21)
        Me.cboAssignmentMethod.TabIndex = 9
        Me.cboAssignmentMethod.Tag = "AssignmentMethod"
        '
        'lblAssignmentMethod
        '
        Me.lblAssignmentMethod.Location = New System.Drawing.Point(7, 220)
        Me.lblAssignmentMethod.Name = "lblAssignmentMethod"
        Me.lblAssignmentMethod.Size = New System.Drawing.Size(132, 20)
        Me.lblAssignmentMethod.TabIndex = 11
        Me.lblAssignmentMethod.Text = "Assignment Method"
        Me.lblAssignmentMethod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblActiveDate
        '
        Me.lblActiveDate.Location = New System.Drawing.Point(8, 248)
        Me.lblActiveDate.Name = "lblActiveDate"
        Me.lblActiveDate.Size = New System.Drawing.Size(132, 20)
        Me.lblActiveDate.TabIndex = 13
        Me.lblActiveDate.Text = "Active Date"
        Me.lblActiveDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccActiveDate
        '
        Me.uccActiveDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccActiveDate.DateButtons.Add(DateButton1)
        Me.uccActiveDate.Format = "MM/dd/yyyy"
        Me.uccActiveDate.Location = New System.Drawing.Point(144, 248)
        Me.uccActiveDate.Name = "uccActiveDate"
        Me.uccActiveDate.NonAutoSizeHeight = 24
        Me.uccActiveDate.NullDateLabel = ""
        Me.uccActiveDate.Size = New System.Drawing.Size(86, 21)
        Me.uccActiveDate.TabIndex = 10
        Me.uccActiveDate.Tag = "ActiveDate"
        Me.uccActiveDate.Value = resources.GetObject("uccActiveDate.Value")
        '
        'uccInactiveDate
        '
        Me.uccInactiveDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccInactiveDate.DateButtons.Add(DateButton2)
        Me.uccInactiveDate.Format = "MM/dd/yyyy"
        Me.uccInactiveDate.Location = New System.Drawing.Point(144, 272)
        Me.uccInactiveDate.Name = "uccInactiveDate"
        Me.uccInactiveDate.NonAutoSizeHeight = 24
        Me.uccInactiveDate.NullDateLabel = ""
        Me.uccInactiveDate.Size = New System.Drawing.Size(86, 21)
        Me.uccInactiveDate.TabIndex = 11
        Me.uccInactiveDate.Tag = "InactiveDate"
        Me.uccInactiveDate.Value = resources.GetObject("uccInactiveDate.Value")
        '
        'lblInactiveDate
        '
        Me.lblInactiveDate.Location = New System.Drawing.Point(8, 272)
        Me.lblInactiveDate.Name = "lblInactiveDate"
        Me.lblInactiveDate.Size = New System.Drawing.Size(132, 20)
        Me.lblInactiveDate.TabIndex = 15
        Me.lblInactiveDate.Text = "Inactive Date"
        Me.lblInactiveDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboWICStatus
        '
        Me.cboWICStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWICStatus.Location = New System.Drawing.Point(144, 36)
        Me.cboWICStatus.Name = "cboWICStatus"
        Me.cboWICStatus.Size = New System.Drawing.Size(464, 21)
        Me.cboWICStatus.TabIndex = 1
        Me.cboWICStatus.Tag = "WicStatus"
        '
        'cboAgeCategory
        '
        Me.cboAgeCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgeCategory.Location = New System.Drawing.Point(144, 61)
        Me.cboAgeCategory.Name = "cboAgeCategory"
        Me.cboAgeCategory.Size = New System.Drawing.Size(464, 21)
        Me.cboAgeCategory.TabIndex = 2
        Me.cboAgeCategory.Tag = "AgeCategoryId"
        '
        'btnEditHRThreshold
        '
        Me.btnEditHRThreshold.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditHRThreshold.Location = New System.Drawing.Point(228, 141)
        Me.btnEditHRThreshold.Name = "btnEditHRThreshold"
        Me.btnEditHRThreshold.Size = New System.Drawing.Size(140, 28)
        Me.btnEditHRThreshold.TabIndex = 6
        Me.btnEditHRThreshold.Text = "Edit High Risk &Threshold..."
        '
        'cboBreastfeedingAmount
        '
        Me.cboBreastfeedingAmount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreastfeedingAmount.Location = New System.Drawing.Point(144, 88)
        Me.cboBreastfeedingAmount.Name = "cboBreastfeedingAmount"
        Me.cboBreastfeedingAmount.Size = New System.Drawing.Size(464, 21)
        Me.cboBreastfeedingAmount.TabIndex = 3
        Me.cboBreastfeedingAmount.Tag = "AgeCategoryId"
        '
        'lblBFAmount
        '
        Me.lblBFAmount.Location = New System.Drawing.Point(8, 88)
        Me.lblBFAmount.Name = "lblBFAmount"
        Me.lblBFAmount.Size = New System.Drawing.Size(132, 20)
        Me.lblBFAmount.TabIndex = 28
        Me.lblBFAmount.Text = "Breastfeeding Amount"
        Me.lblBFAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 115)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 20)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Second Infant BF Amount"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboBreastfeedingAmount2
        '
        Me.cboBreastfeedingAmount2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreastfeedingAmount2.Location = New System.Drawing.Point(144, 115)
        Me.cboBreastfeedingAmount2.Name = "cboBreastfeedingAmount2"
        Me.cboBreastfeedingAmount2.Size = New System.Drawing.Size(464, 21)
        Me.cboBreastfeedingAmount2.TabIndex = 4
        Me.cboBreastfeedingAmount2.Tag = "AgeCategoryId"
        '
        'frmUpdateRiskFactor
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(614, 553)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboBreastfeedingAmount2)
        Me.Controls.Add(Me.lblBFAmount)
        Me.Controls.Add(Me.btnEditHRThreshold)
        Me.Controls.Add(Me.cboBreastfeedingAmount)
        Me.Controls.Add(Me.cboAgeCategory)
        Me.Controls.Add(Me.cboWICStatus)
        Me.Controls.Add(Me.uccInactiveDate)
        Me.Controls.Add(Me.lblInactiveDate)
        Me.Controls.Add(Me.uccActiveDate)
        Me.Controls.Add(Me.lblActiveDate)
        Me.Controls.Add(Me.cboAssignmentMethod)
        Me.Controls.Add(Me.lblAssignmentMethod)
        Me.Controls.Add(Me.lblDefaultPlan)
        Me.Controls.Add(Me.txtDefaultPlan)
        Me.Controls.Add(Me.txtDefaultAssessment)
        Me.Controls.Add(Me.txtDfpPriority)
        Me.Controls.Add(Me.txtRiskFactorId)
        Me.Controls.Add(Me.txtPriority)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDefaultAssesment)
        Me.Controls.Add(Me.cboFoodPackageId)
        Me.Controls.Add(Me.chkHighRisk)
        Me.Controls.Add(Me.lblAgeCategoryId)
        Me.Controls.Add(Me.lblWicStatus)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblPriority)
        Me.Controls.Add(Me.lblRiskFactorId)
        Me.Controls.Add(Me.lblDfpPriority)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblDefaultFoodPackageId)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(255, 128, 0)
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Risk_Factor_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateRiskFactor"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Risk Factor"
        CType(Me.uccActiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccInactiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
