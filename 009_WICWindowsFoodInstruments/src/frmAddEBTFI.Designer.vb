Option Strict Off
Option Explicit On

Partial Class frmAddEBTFI
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents uccLDTU As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblFDTU As System.Windows.Forms.Label
    Friend WithEvents grpPackageSize As WIC.Windows.Common.GroupBox
    Friend WithEvents rad14 As System.Windows.Forms.RadioButton
    Friend WithEvents rad12 As System.Windows.Forms.RadioButton
    Friend WithEvents rad34 As System.Windows.Forms.RadioButton
    Friend WithEvents radFull As System.Windows.Forms.RadioButton
    Friend WithEvents lblLastDateToUse As System.Windows.Forms.Label
    Friend WithEvents lblFirstDateToUseText As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblAddSetDescription As System.Windows.Forms.Label
    Friend WithEvents lblIssuanceSplitWarning As System.Windows.Forms.Label
    Friend WithEvents grpIssuance_1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpIssuance As System.Windows.Forms.GroupBox
    Friend WithEvents chkIssuance As System.Windows.Forms.CheckBox
    Friend WithEvents lblIssuance As System.Windows.Forms.Label
    Friend WithEvents lblLastDateToUse_1 As System.Windows.Forms.Label
    Friend WithEvents lblFirstDateToUseText_1 As System.Windows.Forms.Label
    Friend WithEvents grpPackageSize_1 As WIC.Windows.Common.GroupBox
    Friend WithEvents rad14_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rad12_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rad34_1 As System.Windows.Forms.RadioButton
    Friend WithEvents radFull_1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblFDTU_1 As System.Windows.Forms.Label
    Friend WithEvents uccLDTU_1 As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents chkIssuance_1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblIssuance_1 As System.Windows.Forms.Label
    Friend WithEvents btnAddEditFoodPrescription As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddEBTFI))
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Me.uccLDTU = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblFDTU = New System.Windows.Forms.Label()
        Me.grpPackageSize = New WIC.Windows.Common.GroupBox(Me.components)
        Me.rad14 = New System.Windows.Forms.RadioButton()
        Me.rad12 = New System.Windows.Forms.RadioButton()
        Me.rad34 = New System.Windows.Forms.RadioButton()
        Me.radFull = New System.Windows.Forms.RadioButton()
        Me.lblLastDateToUse = New System.Windows.Forms.Label()
        Me.lblFirstDateToUseText = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.lblAddSetDescription = New System.Windows.Forms.Label()
        Me.lblIssuanceSplitWarning = New System.Windows.Forms.Label()
        Me.grpIssuance_1 = New System.Windows.Forms.GroupBox()
        Me.lblLastDateToUse_1 = New System.Windows.Forms.Label()
        Me.lblFirstDateToUseText_1 = New System.Windows.Forms.Label()
        Me.grpPackageSize_1 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.rad14_1 = New System.Windows.Forms.RadioButton()
        Me.rad12_1 = New System.Windows.Forms.RadioButton()
        Me.rad34_1 = New System.Windows.Forms.RadioButton()
        Me.radFull_1 = New System.Windows.Forms.RadioButton()
        Me.lblFDTU_1 = New System.Windows.Forms.Label()
        Me.uccLDTU_1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.grpIssuance = New System.Windows.Forms.GroupBox()
        Me.chkIssuance = New System.Windows.Forms.CheckBox()
        Me.lblIssuance = New System.Windows.Forms.Label()
        Me.chkIssuance_1 = New System.Windows.Forms.CheckBox()
        Me.lblIssuance_1 = New System.Windows.Forms.Label()
        Me.btnAddEditFoodPrescription = New System.Windows.Forms.Button()
        CType(Me.uccLDTU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPackageSize.SuspendLayout()
        Me.grpIssuance_1.SuspendLayout()
        Me.grpPackageSize_1.SuspendLayout()
        CType(Me.uccLDTU_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpIssuance.SuspendLayout()
        Me.SuspendLayout()
        '
        'uccLDTU
        '
        Me.uccLDTU.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uccLDTU.BackColor = System.Drawing.SystemColors.Window
        Me.uccLDTU.DateButtons.Add(DateButton2)
        Me.uccLDTU.Format = "MM/dd/yyyy"
        Me.uccLDTU.Location = New System.Drawing.Point(123, 49)
        Me.uccLDTU.Name = "uccLDTU"
        Me.uccLDTU.NonAutoSizeHeight = 23
        Me.uccLDTU.NullDateLabel = ""
        Me.uccLDTU.Size = New System.Drawing.Size(96, 21)
        Me.uccLDTU.TabIndex = 21
        Me.uccLDTU.Tag = "LDTU"
        Me.uccLDTU.Value = resources.GetObject("uccLDTU.Value")
        '
        'lblFDTU
        '
        Me.lblFDTU.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFDTU.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFDTU.Location = New System.Drawing.Point(123, 21)
        Me.lblFDTU.Name = "lblFDTU"
        Me.lblFDTU.Size = New System.Drawing.Size(100, 16)
        Me.lblFDTU.TabIndex = 24
        Me.lblFDTU.Text = "12/18/2000"
        Me.lblFDTU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpPackageSize
        '
        Me.grpPackageSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPackageSize.Controls.Add(Me.rad14)
        Me.grpPackageSize.Controls.Add(Me.rad12)
        Me.grpPackageSize.Controls.Add(Me.rad34)
        Me.grpPackageSize.Controls.Add(Me.radFull)
        Me.grpPackageSize.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPackageSize.Location = New System.Drawing.Point(19, 73)
        Me.grpPackageSize.Name = "grpPackageSize"
        Me.grpPackageSize.Size = New System.Drawing.Size(288, 48)
        Me.grpPackageSize.TabIndex = 27
        Me.grpPackageSize.TabStop = False
        Me.grpPackageSize.Text = "Package Size"
        '
        'rad14
        '
        Me.rad14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rad14.Location = New System.Drawing.Point(232, 16)
        Me.rad14.Name = "rad14"
        Me.rad14.Size = New System.Drawing.Size(48, 24)
        Me.rad14.TabIndex = 25
        Me.rad14.Text = "1/4"
        '
        'rad12
        '
        Me.rad12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rad12.Location = New System.Drawing.Point(160, 16)
        Me.rad12.Name = "rad12"
        Me.rad12.Size = New System.Drawing.Size(48, 24)
        Me.rad12.TabIndex = 24
        Me.rad12.Text = "1/2"
        '
        'rad34
        '
        Me.rad34.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rad34.Location = New System.Drawing.Point(88, 16)
        Me.rad34.Name = "rad34"
        Me.rad34.Size = New System.Drawing.Size(48, 24)
        Me.rad34.TabIndex = 23
        Me.rad34.Text = "3/4"
        '
        'radFull
        '
        Me.radFull.Checked = True
        Me.radFull.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radFull.Location = New System.Drawing.Point(16, 16)
        Me.radFull.Name = "radFull"
        Me.radFull.Size = New System.Drawing.Size(48, 24)
        Me.radFull.TabIndex = 22
        Me.radFull.TabStop = True
        Me.radFull.Text = "Full"
        '
        'lblLastDateToUse
        '
        Me.lblLastDateToUse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLastDateToUse.Location = New System.Drawing.Point(11, 49)
        Me.lblLastDateToUse.Name = "lblLastDateToUse"
        Me.lblLastDateToUse.Size = New System.Drawing.Size(100, 16)
        Me.lblLastDateToUse.TabIndex = 26
        Me.lblLastDateToUse.Text = "Last Date to Use"
        Me.lblLastDateToUse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFirstDateToUseText
        '
        Me.lblFirstDateToUseText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFirstDateToUseText.Location = New System.Drawing.Point(11, 21)
        Me.lblFirstDateToUseText.Name = "lblFirstDateToUseText"
        Me.lblFirstDateToUseText.Size = New System.Drawing.Size(100, 16)
        Me.lblFirstDateToUseText.TabIndex = 22
        Me.lblFirstDateToUseText.Text = "First Date to Use"
        Me.lblFirstDateToUseText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(195, 349)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 31
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(291, 349)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 32
        Me.btnCancel.Text = "Cancel"
        '
        'lblAddSetDescription
        '
        Me.lblAddSetDescription.AutoSize = True
        Me.lblAddSetDescription.Location = New System.Drawing.Point(23, 15)
        Me.lblAddSetDescription.Name = "lblAddSetDescription"
        Me.lblAddSetDescription.Size = New System.Drawing.Size(338, 13)
        Me.lblAddSetDescription.TabIndex = 28
        Me.lblAddSetDescription.Text = "Add Set (for Late Scheduling of Subsequent Certification Appointment)"
        '
        'lblIssuanceSplitWarning
        '
        Me.lblIssuanceSplitWarning.AutoSize = True
        Me.lblIssuanceSplitWarning.ForeColor = System.Drawing.Color.Red
        Me.lblIssuanceSplitWarning.Location = New System.Drawing.Point(23, 38)
        Me.lblIssuanceSplitWarning.Name = "lblIssuanceSplitWarning"
        Me.lblIssuanceSplitWarning.Size = New System.Drawing.Size(351, 13)
        Me.lblIssuanceSplitWarning.TabIndex = 29
        Me.lblIssuanceSplitWarning.Text = "Additional set will be split due to outstanding Household EBT issuance(s)."
        Me.lblIssuanceSplitWarning.Visible = False
        '
        'grpIssuance_1
        '
        Me.grpIssuance_1.Controls.Add(Me.lblLastDateToUse_1)
        Me.grpIssuance_1.Controls.Add(Me.lblFirstDateToUseText_1)
        Me.grpIssuance_1.Controls.Add(Me.grpPackageSize_1)
        Me.grpIssuance_1.Controls.Add(Me.lblFDTU_1)
        Me.grpIssuance_1.Controls.Add(Me.uccLDTU_1)
        Me.grpIssuance_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpIssuance_1.Location = New System.Drawing.Point(32, 62)
        Me.grpIssuance_1.Name = "grpIssuance_1"
        Me.grpIssuance_1.Size = New System.Drawing.Size(324, 131)
        Me.grpIssuance_1.TabIndex = 42
        Me.grpIssuance_1.TabStop = False
        Me.grpIssuance_1.Visible = False
        '
        'lblLastDateToUse_1
        '
        Me.lblLastDateToUse_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLastDateToUse_1.Location = New System.Drawing.Point(12, 49)
        Me.lblLastDateToUse_1.Name = "lblLastDateToUse_1"
        Me.lblLastDateToUse_1.Size = New System.Drawing.Size(100, 16)
        Me.lblLastDateToUse_1.TabIndex = 35
        Me.lblLastDateToUse_1.Text = "Last Date to Use"
        Me.lblLastDateToUse_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLastDateToUse_1.Visible = False
        '
        'lblFirstDateToUseText_1
        '
        Me.lblFirstDateToUseText_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblFirstDateToUseText_1.Location = New System.Drawing.Point(12, 20)
        Me.lblFirstDateToUseText_1.Name = "lblFirstDateToUseText_1"
        Me.lblFirstDateToUseText_1.Size = New System.Drawing.Size(100, 16)
        Me.lblFirstDateToUseText_1.TabIndex = 33
        Me.lblFirstDateToUseText_1.Text = "First Date to Use"
        Me.lblFirstDateToUseText_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblFirstDateToUseText_1.Visible = False
        '
        'grpPackageSize_1
        '
        Me.grpPackageSize_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grpPackageSize_1.Controls.Add(Me.rad14_1)
        Me.grpPackageSize_1.Controls.Add(Me.rad12_1)
        Me.grpPackageSize_1.Controls.Add(Me.rad34_1)
        Me.grpPackageSize_1.Controls.Add(Me.radFull_1)
        Me.grpPackageSize_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPackageSize_1.Location = New System.Drawing.Point(20, 73)
        Me.grpPackageSize_1.Name = "grpPackageSize_1"
        Me.grpPackageSize_1.Size = New System.Drawing.Size(288, 48)
        Me.grpPackageSize_1.TabIndex = 36
        Me.grpPackageSize_1.TabStop = False
        Me.grpPackageSize_1.Text = "Package Size"
        Me.grpPackageSize_1.Visible = False
        '
        'rad14_1
        '
        Me.rad14_1.Enabled = False
        Me.rad14_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rad14_1.Location = New System.Drawing.Point(232, 16)
        Me.rad14_1.Name = "rad14_1"
        Me.rad14_1.Size = New System.Drawing.Size(48, 24)
        Me.rad14_1.TabIndex = 15
        Me.rad14_1.Text = "1/4"
        Me.rad14_1.Visible = False
        '
        'rad12_1
        '
        Me.rad12_1.Enabled = False
        Me.rad12_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rad12_1.Location = New System.Drawing.Point(160, 16)
        Me.rad12_1.Name = "rad12_1"
        Me.rad12_1.Size = New System.Drawing.Size(48, 24)
        Me.rad12_1.TabIndex = 14
        Me.rad12_1.Text = "1/2"
        Me.rad12_1.Visible = False
        '
        'rad34_1
        '
        Me.rad34_1.Enabled = False
        Me.rad34_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rad34_1.Location = New System.Drawing.Point(88, 16)
        Me.rad34_1.Name = "rad34_1"
        Me.rad34_1.Size = New System.Drawing.Size(48, 24)
        Me.rad34_1.TabIndex = 13
        Me.rad34_1.Text = "3/4"
        Me.rad34_1.Visible = False
        '
        'radFull_1
        '
        Me.radFull_1.Checked = True
        Me.radFull_1.Enabled = False
        Me.radFull_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radFull_1.Location = New System.Drawing.Point(16, 16)
        Me.radFull_1.Name = "radFull_1"
        Me.radFull_1.Size = New System.Drawing.Size(48, 24)
        Me.radFull_1.TabIndex = 12
        Me.radFull_1.TabStop = True
        Me.radFull_1.Text = "Full"
        Me.radFull_1.Visible = False
        '
        'lblFDTU_1
        '
        Me.lblFDTU_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblFDTU_1.Enabled = False
        Me.lblFDTU_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFDTU_1.Location = New System.Drawing.Point(124, 20)
        Me.lblFDTU_1.Name = "lblFDTU_1"
        Me.lblFDTU_1.Size = New System.Drawing.Size(100, 16)
        Me.lblFDTU_1.TabIndex = 34
        Me.lblFDTU_1.Text = "12/18/2000"
        Me.lblFDTU_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFDTU_1.Visible = False
        '
        'uccLDTU_1
        '
        Me.uccLDTU_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.uccLDTU_1.BackColor = System.Drawing.SystemColors.Window
        Me.uccLDTU_1.DateButtons.Add(DateButton1)
        Me.uccLDTU_1.Enabled = False
        Me.uccLDTU_1.Format = "MM/dd/yyyy"
        Me.uccLDTU_1.Location = New System.Drawing.Point(124, 49)
        Me.uccLDTU_1.Name = "uccLDTU_1"
        Me.uccLDTU_1.NonAutoSizeHeight = 23
        Me.uccLDTU_1.NullDateLabel = ""
        Me.uccLDTU_1.Size = New System.Drawing.Size(96, 21)
        Me.uccLDTU_1.TabIndex = 11
        Me.uccLDTU_1.Tag = "LDTU_1"
        Me.uccLDTU_1.Value = resources.GetObject("uccLDTU_1.Value")
        Me.uccLDTU_1.Visible = False
        '
        'grpIssuance
        '
        Me.grpIssuance.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpIssuance.Controls.Add(Me.chkIssuance)
        Me.grpIssuance.Controls.Add(Me.lblLastDateToUse)
        Me.grpIssuance.Controls.Add(Me.lblFirstDateToUseText)
        Me.grpIssuance.Controls.Add(Me.grpPackageSize)
        Me.grpIssuance.Controls.Add(Me.lblFDTU)
        Me.grpIssuance.Controls.Add(Me.uccLDTU)
        Me.grpIssuance.Controls.Add(Me.lblIssuance)
        Me.grpIssuance.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpIssuance.Location = New System.Drawing.Point(32, 204)
        Me.grpIssuance.Name = "grpIssuance"
        Me.grpIssuance.Size = New System.Drawing.Size(324, 131)
        Me.grpIssuance.TabIndex = 43
        Me.grpIssuance.TabStop = False
        '
        'chkIssuance
        '
        Me.chkIssuance.AutoSize = True
        Me.chkIssuance.Checked = True
        Me.chkIssuance.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIssuance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIssuance.Location = New System.Drawing.Point(12, 0)
        Me.chkIssuance.Name = "chkIssuance"
        Me.chkIssuance.Size = New System.Drawing.Size(15, 14)
        Me.chkIssuance.TabIndex = 20
        Me.chkIssuance.UseVisualStyleBackColor = True
        '
        'lblIssuance
        '
        Me.lblIssuance.Location = New System.Drawing.Point(8, -1)
        Me.lblIssuance.Name = "lblIssuance"
        Me.lblIssuance.Size = New System.Drawing.Size(76, 15)
        Me.lblIssuance.TabIndex = 45
        Me.lblIssuance.Text = "Issuance 2"
        Me.lblIssuance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkIssuance_1
        '
        Me.chkIssuance_1.AutoSize = True
        Me.chkIssuance_1.Checked = True
        Me.chkIssuance_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIssuance_1.Enabled = False
        Me.chkIssuance_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIssuance_1.Location = New System.Drawing.Point(43, 62)
        Me.chkIssuance_1.Name = "chkIssuance_1"
        Me.chkIssuance_1.Size = New System.Drawing.Size(15, 14)
        Me.chkIssuance_1.TabIndex = 10
        Me.chkIssuance_1.UseVisualStyleBackColor = True
        Me.chkIssuance_1.Visible = False
        '
        'lblIssuance_1
        '
        Me.lblIssuance_1.Location = New System.Drawing.Point(39, 61)
        Me.lblIssuance_1.Name = "lblIssuance_1"
        Me.lblIssuance_1.Size = New System.Drawing.Size(76, 15)
        Me.lblIssuance_1.TabIndex = 39
        Me.lblIssuance_1.Text = "Issuance 1"
        Me.lblIssuance_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIssuance_1.Visible = False
        '
        'btnAddEditFoodPrescription
        '
        Me.btnAddEditFoodPrescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAddEditFoodPrescription.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddEditFoodPrescription.Location = New System.Drawing.Point(32, 349)
        Me.btnAddEditFoodPrescription.Name = "btnAddEditFoodPrescription"
        Me.btnAddEditFoodPrescription.Size = New System.Drawing.Size(139, 23)
        Me.btnAddEditFoodPrescription.TabIndex = 30
        Me.btnAddEditFoodPrescription.Text = "&Add Food Prescription"
        '
        'frmAddEBTFI
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(394, 390)
        Me.Controls.Add(Me.btnAddEditFoodPrescription)
        Me.Controls.Add(Me.chkIssuance_1)
        Me.Controls.Add(Me.lblIssuance_1)
        Me.Controls.Add(Me.lblAddSetDescription)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblIssuanceSplitWarning)
        Me.Controls.Add(Me.grpIssuance)
        Me.Controls.Add(Me.grpIssuance_1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\Add_Replace_Set_of_Checks_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddEBTFI"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Set of Benefits"
        CType(Me.uccLDTU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPackageSize.ResumeLayout(False)
        Me.grpIssuance_1.ResumeLayout(False)
        Me.grpIssuance_1.PerformLayout()
        Me.grpPackageSize_1.ResumeLayout(False)
        CType(Me.uccLDTU_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpIssuance.ResumeLayout(False)
        Me.grpIssuance.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
