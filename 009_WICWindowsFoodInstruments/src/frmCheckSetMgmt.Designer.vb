Partial Public Class frmCheckSetMgmt
	Inherits DRALENIA.BPDS.Windows.Forms.Form

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	'    Windows Form Designer
#Region " Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim dateButton1 As New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCheckSetMgmt))
		Me.grpOutStandingSetOfChecks = New WIC.Windows.Common.GroupBox(Me.components)
		Me.dgChecks = New WIC.Windows.Common.DataGrid
		Me.btnOK = New System.Windows.Forms.Button
		Me.btnCancel = New System.Windows.Forms.Button
		Me.lblFDTU = New System.Windows.Forms.Label
		Me.grpPackageSize = New WIC.Windows.Common.GroupBox(Me.components)
		Me.rad14 = New System.Windows.Forms.RadioButton
		Me.rad12 = New System.Windows.Forms.RadioButton
		Me.rad34 = New System.Windows.Forms.RadioButton
		Me.radFull = New System.Windows.Forms.RadioButton
		Me.lblStillHaveBenefits = New System.Windows.Forms.Label
		Me.lblLastDateToUse = New System.Windows.Forms.Label
		Me.lblFirstDateToUseText = New System.Windows.Forms.Label
		Me.radReplaceSet = New System.Windows.Forms.RadioButton
		Me.radAddSet = New System.Windows.Forms.RadioButton
		Me.uccLDTU = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
		Me.chkMailingChecks = New System.Windows.Forms.CheckBox
		Me.chkGenMailingLabel = New System.Windows.Forms.CheckBox
		Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
		Me.tbNote = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.btnAddEditFoodPrescription = New System.Windows.Forms.Button
		Me.grpOutStandingSetOfChecks.SuspendLayout()
		CType(Me.dgChecks, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.grpPackageSize.SuspendLayout()
		CType(Me.uccLDTU, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'grpOutStandingSetOfChecks
		'
		Me.grpOutStandingSetOfChecks.Controls.Add(Me.dgChecks)
		Me.grpOutStandingSetOfChecks.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.grpOutStandingSetOfChecks.Location = New System.Drawing.Point(48, 200)
		Me.grpOutStandingSetOfChecks.Name = "grpOutStandingSetOfChecks"
		Me.grpOutStandingSetOfChecks.Size = New System.Drawing.Size(392, 160)
		Me.grpOutStandingSetOfChecks.TabIndex = 5
		Me.grpOutStandingSetOfChecks.TabStop = False
		Me.grpOutStandingSetOfChecks.Text = "Currently Outstanding Set of Benefits"
		'
		'dgChecks
		'
		Me.dgChecks.BackgroundColor = System.Drawing.SystemColors.Window
		Me.dgChecks.CaptionVisible = False
		Me.dgChecks.DataMember = ""
		Me.dgChecks.HeaderForeColor = System.Drawing.SystemColors.ControlText
		Me.dgChecks.Location = New System.Drawing.Point(8, 16)
		Me.dgChecks.Mode = WIC.Windows.Common.SelectionMode.RowSelect
		Me.dgChecks.Name = "dgChecks"
		Me.dgChecks.RowHeadersVisible = False
		Me.dgChecks.Size = New System.Drawing.Size(376, 136)
		Me.dgChecks.TabIndex = 0
		Me.dgChecks.Tag = "Benefits"
		'
		'btnOK
		'
		Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnOK.Location = New System.Drawing.Point(256, 472)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(75, 23)
		Me.btnOK.TabIndex = 9
		Me.btnOK.Text = "OK"
		'
		'btnCancel
		'
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnCancel.Location = New System.Drawing.Point(352, 472)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(75, 23)
		Me.btnCancel.TabIndex = 10
		Me.btnCancel.Text = "Cancel"
		'
		'lblFDTU
		'
		Me.lblFDTU.ForeColor = System.Drawing.SystemColors.Highlight
		Me.lblFDTU.Location = New System.Drawing.Point(160, 48)
		Me.lblFDTU.Name = "lblFDTU"
		Me.lblFDTU.Size = New System.Drawing.Size(106, 16)
		Me.lblFDTU.TabIndex = 10
		Me.lblFDTU.Text = "12/18/2000"
		Me.lblFDTU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'grpPackageSize
		'
		Me.grpPackageSize.Controls.Add(Me.rad14)
		Me.grpPackageSize.Controls.Add(Me.rad12)
		Me.grpPackageSize.Controls.Add(Me.rad34)
		Me.grpPackageSize.Controls.Add(Me.radFull)
		Me.grpPackageSize.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.grpPackageSize.Location = New System.Drawing.Point(56, 104)
		Me.grpPackageSize.Name = "grpPackageSize"
		Me.grpPackageSize.Size = New System.Drawing.Size(288, 48)
		Me.grpPackageSize.TabIndex = 3
		Me.grpPackageSize.TabStop = False
		Me.grpPackageSize.Text = "Package Size"
		'
		'rad14
		'
		Me.rad14.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.rad14.Location = New System.Drawing.Point(232, 16)
		Me.rad14.Name = "rad14"
		Me.rad14.Size = New System.Drawing.Size(48, 24)
		Me.rad14.TabIndex = 5
		Me.rad14.Text = "1/4"
		'
		'rad12
		'
		Me.rad12.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.rad12.Location = New System.Drawing.Point(160, 16)
		Me.rad12.Name = "rad12"
		Me.rad12.Size = New System.Drawing.Size(48, 24)
		Me.rad12.TabIndex = 4
		Me.rad12.Text = "1/2"
		'
		'rad34
		'
		Me.rad34.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.rad34.Location = New System.Drawing.Point(88, 16)
		Me.rad34.Name = "rad34"
		Me.rad34.Size = New System.Drawing.Size(48, 24)
		Me.rad34.TabIndex = 3
		Me.rad34.Text = "3/4"
		'
		'radFull
		'
		Me.radFull.Checked = True
		Me.radFull.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.radFull.Location = New System.Drawing.Point(16, 16)
		Me.radFull.Name = "radFull"
		Me.radFull.Size = New System.Drawing.Size(48, 24)
		Me.radFull.TabIndex = 2
		Me.radFull.TabStop = True
		Me.radFull.Text = "Full"
		'
		'lblStillHaveBenefits
		'
		Me.lblStillHaveBenefits.Location = New System.Drawing.Point(48, 73)
		Me.lblStillHaveBenefits.Name = "lblStillHaveBenefits"
		Me.lblStillHaveBenefits.Size = New System.Drawing.Size(391, 80)
		Me.lblStillHaveBenefits.TabIndex = 16
		Me.lblStillHaveBenefits.Text = "BENEFITS WARNING"
		Me.lblStillHaveBenefits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblStillHaveBenefits.Visible = False
		'
		'lblLastDateToUse
		'
		Me.lblLastDateToUse.Location = New System.Drawing.Point(48, 80)
		Me.lblLastDateToUse.Name = "lblLastDateToUse"
		Me.lblLastDateToUse.Size = New System.Drawing.Size(100, 16)
		Me.lblLastDateToUse.TabIndex = 11
		Me.lblLastDateToUse.Text = "Last Date to Use"
		Me.lblLastDateToUse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblFirstDateToUseText
		'
		Me.lblFirstDateToUseText.Location = New System.Drawing.Point(48, 48)
		Me.lblFirstDateToUseText.Name = "lblFirstDateToUseText"
		Me.lblFirstDateToUseText.Size = New System.Drawing.Size(100, 16)
		Me.lblFirstDateToUseText.TabIndex = 9
		Me.lblFirstDateToUseText.Text = "First Date to Use"
		Me.lblFirstDateToUseText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'radReplaceSet
		'
		Me.radReplaceSet.Checked = True
		Me.radReplaceSet.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.radReplaceSet.Location = New System.Drawing.Point(16, 168)
		Me.radReplaceSet.Name = "radReplaceSet"
		Me.radReplaceSet.Size = New System.Drawing.Size(288, 24)
		Me.radReplaceSet.TabIndex = 4
		Me.radReplaceSet.TabStop = True
		Me.radReplaceSet.Text = "Replace Set (for Food Prescription Change)"
		'
		'radAddSet
		'
		Me.radAddSet.Enabled = False
		Me.radAddSet.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.radAddSet.Location = New System.Drawing.Point(16, 16)
		Me.radAddSet.Name = "radAddSet"
		Me.radAddSet.Size = New System.Drawing.Size(368, 24)
		Me.radAddSet.TabIndex = 0
		Me.radAddSet.Text = "Add Set (for Late Scheduling of Subsequent Certification Appointment)"
		'
		'uccLDTU
		'
		Me.uccLDTU.BackColor = System.Drawing.SystemColors.Window
		Me.uccLDTU.DateButtons.Add(dateButton1)
		Me.uccLDTU.Format = "MM/dd/yyyy"
		Me.uccLDTU.Location = New System.Drawing.Point(160, 80)
		Me.uccLDTU.Name = "uccLDTU"
		Me.uccLDTU.NonAutoSizeHeight = 23
		Me.uccLDTU.NullDateLabel = ""
		Me.uccLDTU.Size = New System.Drawing.Size(96, 21)
		Me.uccLDTU.TabIndex = 2
		Me.uccLDTU.Tag = "LDTU"
		Me.uccLDTU.Value = CType(resources.GetObject("uccLDTU.Value"), Object)
		'
		'chkMailingChecks
		'
		Me.chkMailingChecks.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.chkMailingChecks.Location = New System.Drawing.Point(24, 440)
		Me.chkMailingChecks.Name = "chkMailingChecks"
		Me.chkMailingChecks.Size = New System.Drawing.Size(104, 24)
		Me.chkMailingChecks.TabIndex = 7
		Me.chkMailingChecks.Text = "Mailing Benefits"
		'
		'chkGenMailingLabel
		'
		Me.chkGenMailingLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.chkGenMailingLabel.Location = New System.Drawing.Point(136, 440)
		Me.chkGenMailingLabel.Name = "chkGenMailingLabel"
		Me.chkGenMailingLabel.Size = New System.Drawing.Size(176, 24)
		Me.chkGenMailingLabel.TabIndex = 8
		Me.chkGenMailingLabel.Text = "Generate Address Label"
		'
		'tbNote
		'
		Me.tbNote.Location = New System.Drawing.Point(56, 392)
		Me.tbNote.Multiline = True
		Me.tbNote.Name = "tbNote"
		Me.tbNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.tbNote.Size = New System.Drawing.Size(376, 32)
		Me.tbNote.TabIndex = 6
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(56, 368)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(100, 16)
		Me.Label1.TabIndex = 15
		Me.Label1.Text = "Note"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'btnAddEditFoodPrescription
		'
		Me.btnAddEditFoodPrescription.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnAddEditFoodPrescription.Location = New System.Drawing.Point(301, 44)
		Me.btnAddEditFoodPrescription.Name = "btnAddEditFoodPrescription"
		Me.btnAddEditFoodPrescription.Size = New System.Drawing.Size(139, 23)
		Me.btnAddEditFoodPrescription.TabIndex = 1
		Me.btnAddEditFoodPrescription.Text = "&Add Food Prescription"
		'
		'frmCheckSetMgmt
		'
		Me.AcceptButton = Me.btnOK
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.btnCancel
		Me.ClientSize = New System.Drawing.Size(450, 504)
		Me.Controls.Add(Me.lblStillHaveBenefits)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.tbNote)
		Me.Controls.Add(Me.chkGenMailingLabel)
		Me.Controls.Add(Me.chkMailingChecks)
		Me.Controls.Add(Me.uccLDTU)
		Me.Controls.Add(Me.lblFDTU)
		Me.Controls.Add(Me.grpPackageSize)
		Me.Controls.Add(Me.lblLastDateToUse)
		Me.Controls.Add(Me.lblFirstDateToUseText)
		Me.Controls.Add(Me.radReplaceSet)
		Me.Controls.Add(Me.radAddSet)
		Me.Controls.Add(Me.grpOutStandingSetOfChecks)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnAddEditFoodPrescription)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\Add_Replace_Set_of_Checks_SCREEN.htm")
		Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmCheckSetMgmt"
		Me.HelpProvider1.SetShowHelp(Me, True)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Add/Replace Set of Benefits"
		Me.grpOutStandingSetOfChecks.ResumeLayout(False)
		CType(Me.dgChecks, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grpPackageSize.ResumeLayout(False)
		CType(Me.uccLDTU, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region

	Friend WithEvents grpOutStandingSetOfChecks As WIC.Windows.Common.GroupBox
	Friend WithEvents dgChecks As WIC.Windows.Common.DataGrid
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents grpPackageSize As WIC.Windows.Common.GroupBox
	Friend WithEvents lblLastDateToUse As System.Windows.Forms.Label
	Friend WithEvents lblFirstDateToUseText As System.Windows.Forms.Label
	Friend WithEvents uccLDTU As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
	Friend WithEvents chkMailingChecks As System.Windows.Forms.CheckBox
	Friend WithEvents chkGenMailingLabel As System.Windows.Forms.CheckBox
	Friend WithEvents lblFDTU As System.Windows.Forms.Label
	Friend WithEvents rad14 As System.Windows.Forms.RadioButton
	Friend WithEvents rad12 As System.Windows.Forms.RadioButton
	Friend WithEvents rad34 As System.Windows.Forms.RadioButton
	Friend WithEvents radFull As System.Windows.Forms.RadioButton
	Friend WithEvents radReplaceSet As System.Windows.Forms.RadioButton
	Friend WithEvents radAddSet As System.Windows.Forms.RadioButton
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
	Friend WithEvents tbNote As System.Windows.Forms.TextBox
	Friend WithEvents lblStillHaveBenefits As System.Windows.Forms.Label
	Friend WithEvents btnAddEditFoodPrescription As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
