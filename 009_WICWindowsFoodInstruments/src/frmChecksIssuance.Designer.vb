<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChecksIssuance
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.utpIssueChecks = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grpHouseholdMemberInfo = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgHouseholdMemberInfo = New WIC.Windows.Common.DataGrid()
        Me.grpChecksToBeIssued = New WIC.Windows.Common.GroupBox(Me.components)
        Me.tvChecks = New Infragistics.Win.UltraWinTree.UltraTree()
        Me.grpbxCycleAdjustType = New WIC.Windows.Common.GroupBox(Me.components)
        Me.uccCycleAdjustDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.uciToDateInfo = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.uclToDateLook = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.radSystemDetermined = New System.Windows.Forms.RadioButton()
        Me.radToDate = New System.Windows.Forms.RadioButton()
        Me.btnPreviewCheck = New System.Windows.Forms.Button()
        Me.btnEditFirstSet = New System.Windows.Forms.Button()
        Me.utpFoodPrescription = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnEditPrescription = New System.Windows.Forms.Button()
        Me.tvFoodPrescription = New System.Windows.Forms.TreeView()
        Me.utcIssueChecks = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.chkMailingChecks = New System.Windows.Forms.CheckBox()
        Me.chkGenerateAddressLabels = New System.Windows.Forms.CheckBox()
        Me.btnIssueBenefits = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.timerPrint = New System.Windows.Forms.Timer(Me.components)
        Me.cbxMaxIssuances = New System.Windows.Forms.CheckBox()
        Me.utpIssueChecks.SuspendLayout()
        Me.grpHouseholdMemberInfo.SuspendLayout()
        CType(Me.dgHouseholdMemberInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpChecksToBeIssued.SuspendLayout()
        CType(Me.tvChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpbxCycleAdjustType.SuspendLayout()
        CType(Me.uccCycleAdjustDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utpFoodPrescription.SuspendLayout()
        CType(Me.utcIssueChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcIssueChecks.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpIssueChecks
        '
        Me.utpIssueChecks.Controls.Add(Me.grpHouseholdMemberInfo)
        Me.utpIssueChecks.Controls.Add(Me.grpChecksToBeIssued)
        Me.HelpProvider1.SetHelpNavigator(Me.utpIssueChecks, System.Windows.Forms.HelpNavigator.TopicId)
        Me.utpIssueChecks.Location = New System.Drawing.Point(1, 23)
        Me.utpIssueChecks.Name = "utpIssueChecks"
        Me.HelpProvider1.SetShowHelp(Me.utpIssueChecks, True)
        Me.utpIssueChecks.Size = New System.Drawing.Size(779, 461)
        '
        'grpHouseholdMemberInfo
        '
        Me.grpHouseholdMemberInfo.BackColor = System.Drawing.Color.Transparent
        Me.grpHouseholdMemberInfo.Controls.Add(Me.dgHouseholdMemberInfo)
        Me.grpHouseholdMemberInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHouseholdMemberInfo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpHouseholdMemberInfo.Location = New System.Drawing.Point(8, 8)
        Me.grpHouseholdMemberInfo.Name = "grpHouseholdMemberInfo"
        Me.grpHouseholdMemberInfo.Size = New System.Drawing.Size(760, 115)
        Me.grpHouseholdMemberInfo.TabIndex = 6
        Me.grpHouseholdMemberInfo.TabStop = False
        Me.grpHouseholdMemberInfo.Text = "Household Member Information"
        '
        'dgHouseholdMemberInfo
        '
        Me.dgHouseholdMemberInfo.BackgroundColor = System.Drawing.Color.White
        Me.dgHouseholdMemberInfo.CaptionVisible = False
        Me.dgHouseholdMemberInfo.DataMember = ""
        Me.dgHouseholdMemberInfo.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgHouseholdMemberInfo.Location = New System.Drawing.Point(8, 16)
        Me.dgHouseholdMemberInfo.Mode = WIC.Windows.Common.SelectionMode.None
        Me.dgHouseholdMemberInfo.Name = "dgHouseholdMemberInfo"
        Me.dgHouseholdMemberInfo.Size = New System.Drawing.Size(744, 91)
        Me.dgHouseholdMemberInfo.TabIndex = 0
        '
        'grpChecksToBeIssued
        '
        Me.grpChecksToBeIssued.BackColor = System.Drawing.Color.Transparent
        Me.grpChecksToBeIssued.Controls.Add(Me.tvChecks)
        Me.grpChecksToBeIssued.Controls.Add(Me.grpbxCycleAdjustType)
        Me.grpChecksToBeIssued.Controls.Add(Me.btnPreviewCheck)
        Me.grpChecksToBeIssued.Controls.Add(Me.btnEditFirstSet)
        Me.grpChecksToBeIssued.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpChecksToBeIssued.Location = New System.Drawing.Point(8, 124)
        Me.grpChecksToBeIssued.Name = "grpChecksToBeIssued"
        Me.grpChecksToBeIssued.Size = New System.Drawing.Size(760, 328)
        Me.grpChecksToBeIssued.TabIndex = 4
        Me.grpChecksToBeIssued.TabStop = False
        '
        'tvChecks
        '
        Me.tvChecks.Location = New System.Drawing.Point(9, 16)
        Me.tvChecks.Name = "tvChecks"
        Me.tvChecks.Size = New System.Drawing.Size(743, 247)
        Me.tvChecks.TabIndex = 2
        Me.tvChecks.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        Me.tvChecks.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'grpbxCycleAdjustType
        '
        Me.grpbxCycleAdjustType.BackColor = System.Drawing.Color.Transparent
        Me.grpbxCycleAdjustType.Controls.Add(Me.uccCycleAdjustDate)
        Me.grpbxCycleAdjustType.Controls.Add(Me.radSystemDetermined)
        Me.grpbxCycleAdjustType.Controls.Add(Me.radToDate)
        Me.grpbxCycleAdjustType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpbxCycleAdjustType.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpbxCycleAdjustType.Location = New System.Drawing.Point(69, 271)
        Me.grpbxCycleAdjustType.Name = "grpbxCycleAdjustType"
        Me.grpbxCycleAdjustType.Size = New System.Drawing.Size(399, 48)
        Me.grpbxCycleAdjustType.TabIndex = 11
        Me.grpbxCycleAdjustType.TabStop = False
        Me.grpbxCycleAdjustType.Text = "Cycle Adjustment Type"
        '
        'uccCycleAdjustDate
        '
        Me.uccCycleAdjustDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccCycleAdjustDate.CalendarInfo = Me.uciToDateInfo
        Me.uccCycleAdjustDate.CalendarLook = Me.uclToDateLook
        Me.uccCycleAdjustDate.DateButtons.Add(DateButton1)
        Me.uccCycleAdjustDate.Location = New System.Drawing.Point(271, 16)
        Me.uccCycleAdjustDate.Name = "uccCycleAdjustDate"
        Me.uccCycleAdjustDate.NonAutoSizeHeight = 21
        Me.uccCycleAdjustDate.Size = New System.Drawing.Size(113, 21)
        Me.uccCycleAdjustDate.SpinButtonIncrementValue = 0
        Me.uccCycleAdjustDate.TabIndex = 5
        Me.uccCycleAdjustDate.Value = New Date(2011, 3, 30, 0, 0, 0, 0)
        '
        'uciToDateInfo
        '
        Me.uciToDateInfo.DataBindingsForAppointments.BindingContextControl = Me
        Me.uciToDateInfo.DataBindingsForOwners.BindingContextControl = Me
        Me.uciToDateInfo.MaxDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.uciToDateInfo.MaxSelectedDays = 1
        Me.uciToDateInfo.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'radSystemDetermined
        '
        Me.radSystemDetermined.AutoSize = True
        Me.radSystemDetermined.Checked = True
        Me.radSystemDetermined.Location = New System.Drawing.Point(17, 19)
        Me.radSystemDetermined.Name = "radSystemDetermined"
        Me.radSystemDetermined.Size = New System.Drawing.Size(116, 17)
        Me.radSystemDetermined.TabIndex = 3
        Me.radSystemDetermined.TabStop = True
        Me.radSystemDetermined.Text = "System Determined"
        Me.radSystemDetermined.UseVisualStyleBackColor = True
        '
        'radToDate
        '
        Me.radToDate.AutoSize = True
        Me.radToDate.Location = New System.Drawing.Point(161, 19)
        Me.radToDate.Name = "radToDate"
        Me.radToDate.Size = New System.Drawing.Size(111, 17)
        Me.radToDate.TabIndex = 4
        Me.radToDate.Text = "Selected LDTU of"
        Me.radToDate.UseVisualStyleBackColor = True
        '
        'btnPreviewCheck
        '
        Me.btnPreviewCheck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPreviewCheck.Location = New System.Drawing.Point(535, 286)
        Me.btnPreviewCheck.Name = "btnPreviewCheck"
        Me.btnPreviewCheck.Size = New System.Drawing.Size(96, 23)
        Me.btnPreviewCheck.TabIndex = 6
        Me.btnPreviewCheck.Text = "&Preview Benefits"
        '
        'btnEditFirstSet
        '
        Me.btnEditFirstSet.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditFirstSet.Location = New System.Drawing.Point(647, 286)
        Me.btnEditFirstSet.Name = "btnEditFirstSet"
        Me.btnEditFirstSet.Size = New System.Drawing.Size(96, 23)
        Me.btnEditFirstSet.TabIndex = 7
        Me.btnEditFirstSet.Text = "&Edit First Set"
        '
        'utpFoodPrescription
        '
        Me.utpFoodPrescription.Controls.Add(Me.btnEditPrescription)
        Me.utpFoodPrescription.Controls.Add(Me.tvFoodPrescription)
        Me.HelpProvider1.SetHelpNavigator(Me.utpFoodPrescription, System.Windows.Forms.HelpNavigator.TopicId)
        Me.utpFoodPrescription.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpFoodPrescription.Name = "utpFoodPrescription"
        Me.HelpProvider1.SetShowHelp(Me.utpFoodPrescription, True)
        Me.utpFoodPrescription.Size = New System.Drawing.Size(779, 461)
        '
        'btnEditPrescription
        '
        Me.btnEditPrescription.Enabled = False
        Me.btnEditPrescription.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditPrescription.Location = New System.Drawing.Point(605, 408)
        Me.btnEditPrescription.Name = "btnEditPrescription"
        Me.btnEditPrescription.Size = New System.Drawing.Size(160, 23)
        Me.btnEditPrescription.TabIndex = 1
        Me.btnEditPrescription.Text = "Edit &Food Prescription"
        '
        'tvFoodPrescription
        '
        Me.tvFoodPrescription.Location = New System.Drawing.Point(13, 8)
        Me.tvFoodPrescription.Name = "tvFoodPrescription"
        Me.tvFoodPrescription.Size = New System.Drawing.Size(752, 392)
        Me.tvFoodPrescription.TabIndex = 0
        '
        'utcIssueChecks
        '
        Me.utcIssueChecks.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcIssueChecks.Controls.Add(Me.utpIssueChecks)
        Me.utcIssueChecks.Controls.Add(Me.utpFoodPrescription)
        Me.utcIssueChecks.Location = New System.Drawing.Point(10, 8)
        Me.utcIssueChecks.Name = "utcIssueChecks"
        Me.utcIssueChecks.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcIssueChecks.Size = New System.Drawing.Size(783, 487)
        Me.utcIssueChecks.TabIndex = 11
        Me.utcIssueChecks.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.TopLeft
        UltraTab1.TabPage = Me.utpIssueChecks
        UltraTab1.Text = "Benefits"
        UltraTab2.TabPage = Me.utpFoodPrescription
        UltraTab2.Text = "Food Prescription"
        Me.utcIssueChecks.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(779, 461)
        '
        'chkMailingChecks
        '
        Me.chkMailingChecks.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMailingChecks.Location = New System.Drawing.Point(209, 515)
        Me.chkMailingChecks.Name = "chkMailingChecks"
        Me.chkMailingChecks.Size = New System.Drawing.Size(104, 24)
        Me.chkMailingChecks.TabIndex = 11
        Me.chkMailingChecks.Text = "Mailing Benefits"
        '
        'chkGenerateAddressLabels
        '
        Me.chkGenerateAddressLabels.Enabled = False
        Me.chkGenerateAddressLabels.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkGenerateAddressLabels.Location = New System.Drawing.Point(321, 515)
        Me.chkGenerateAddressLabels.Name = "chkGenerateAddressLabels"
        Me.chkGenerateAddressLabels.Size = New System.Drawing.Size(152, 24)
        Me.chkGenerateAddressLabels.TabIndex = 12
        Me.chkGenerateAddressLabels.Text = "Generate Address Label"
        '
        'btnIssueBenefits
        '
        Me.btnIssueBenefits.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnIssueBenefits.Location = New System.Drawing.Point(501, 515)
        Me.btnIssueBenefits.Name = "btnIssueBenefits"
        Me.btnIssueBenefits.Size = New System.Drawing.Size(194, 23)
        Me.btnIssueBenefits.TabIndex = 13
        Me.btnIssueBenefits.Text = "Issue Benefits to Selected Members"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(716, 515)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "Cancel"
        '
        'timerPrint
        '
        Me.timerPrint.Interval = 10
        '
        'cbxMaxIssuances
        '
        Me.cbxMaxIssuances.Enabled = False
        Me.cbxMaxIssuances.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbxMaxIssuances.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxMaxIssuances.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cbxMaxIssuances.Location = New System.Drawing.Point(11, 514)
        Me.cbxMaxIssuances.Name = "cbxMaxIssuances"
        Me.cbxMaxIssuances.Size = New System.Drawing.Size(134, 24)
        Me.cbxMaxIssuances.TabIndex = 16
        Me.cbxMaxIssuances.Text = "Show Max Benefits"
        Me.cbxMaxIssuances.Visible = False
        '
        'frmChecksIssuance
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(802, 559)
        Me.Controls.Add(Me.cbxMaxIssuances)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnIssueBenefits)
        Me.Controls.Add(Me.chkGenerateAddressLabels)
        Me.Controls.Add(Me.chkMailingChecks)
        Me.Controls.Add(Me.utcIssueChecks)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(255, 128, 0)
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChecksIssuance"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmChecksIssuance"
        Me.utpIssueChecks.ResumeLayout(False)
        Me.grpHouseholdMemberInfo.ResumeLayout(False)
        CType(Me.dgHouseholdMemberInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpChecksToBeIssued.ResumeLayout(False)
        CType(Me.tvChecks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpbxCycleAdjustType.ResumeLayout(False)
        Me.grpbxCycleAdjustType.PerformLayout()
        CType(Me.uccCycleAdjustDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utpFoodPrescription.ResumeLayout(False)
        CType(Me.utcIssueChecks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcIssueChecks.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents utcIssueChecks As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents chkMailingChecks As System.Windows.Forms.CheckBox
    Friend WithEvents btnIssueBenefits As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tvFoodPrescription As System.Windows.Forms.TreeView
    Friend WithEvents btnEditPrescription As System.Windows.Forms.Button
    Friend WithEvents utpIssueChecks As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents utpFoodPrescription As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkGenerateAddressLabels As System.Windows.Forms.CheckBox
    Friend WithEvents grpChecksToBeIssued As WIC.Windows.Common.GroupBox
    Friend WithEvents dgHouseholdMemberInfo As WIC.Windows.Common.DataGrid
    Friend WithEvents grpHouseholdMemberInfo As WIC.Windows.Common.GroupBox
    Friend WithEvents btnPreviewCheck As System.Windows.Forms.Button
    Friend WithEvents btnEditFirstSet As System.Windows.Forms.Button
    Friend WithEvents timerPrint As System.Windows.Forms.Timer
    Friend WithEvents radToDate As System.Windows.Forms.RadioButton
    Friend WithEvents radSystemDetermined As System.Windows.Forms.RadioButton
    Friend WithEvents grpbxCycleAdjustType As WIC.Windows.Common.GroupBox
    Friend WithEvents uccCycleAdjustDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uciToDateInfo As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents uclToDateLook As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents cbxMaxIssuances As System.Windows.Forms.CheckBox
    Friend WithEvents tvChecks As Infragistics.Win.UltraWinTree.UltraTree
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
