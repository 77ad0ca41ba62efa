Partial Class frmFoodInstrumentSearch
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtOrgName As System.Windows.Forms.TextBox
    Friend WithEvents lblOrgName As System.Windows.Forms.Label
    Friend WithEvents grpSearchCriteria As System.Windows.Forms.GroupBox
    Friend WithEvents rdoWICID As System.Windows.Forms.RadioButton
    Friend WithEvents rdoVendorID As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHouseHoldID As System.Windows.Forms.RadioButton
    Friend WithEvents rdoParticipationDate As System.Windows.Forms.Label
    Friend WithEvents rdoPaidDate As System.Windows.Forms.Label
    Friend WithEvents txtVendorID As Common.MaskableTextBox
    Friend WithEvents txtHouseholdID As System.Windows.Forms.TextBox
    Friend WithEvents txtSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtStateWICID As System.Windows.Forms.TextBox
    Friend WithEvents rdoSerialNumber As System.Windows.Forms.RadioButton
    Friend WithEvents uccPaidDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents umeParticipationDate As Common.UltraMaskedEditControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim uccPaidDate_DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFoodInstrumentSearch))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpSearchCriteria = New System.Windows.Forms.GroupBox
        Me.umeParticipationDate = New WIC.Windows.Common.UltraMaskedEditControl
        Me.uccPaidDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.rdoPaidDate = New System.Windows.Forms.Label
        Me.rdoParticipationDate = New System.Windows.Forms.Label
        Me.rdoVendorID = New System.Windows.Forms.RadioButton
        Me.rdoHouseHoldID = New System.Windows.Forms.RadioButton
        Me.rdoWICID = New System.Windows.Forms.RadioButton
        Me.rdoSerialNumber = New System.Windows.Forms.RadioButton
        Me.txtVendorID = New WIC.Windows.Common.MaskableTextBox
        Me.txtHouseholdID = New System.Windows.Forms.TextBox
        Me.txtSerialNumber = New System.Windows.Forms.TextBox
        Me.txtStateWICID = New System.Windows.Forms.TextBox
        Me.txtOrgName = New System.Windows.Forms.TextBox
        Me.lblOrgName = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpSearchCriteria.SuspendLayout()
        CType(Me.uccPaidDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(60, 220)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(140, 220)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'grpSearchCriteria
        '
        Me.grpSearchCriteria.Controls.Add(Me.umeParticipationDate)
        Me.grpSearchCriteria.Controls.Add(Me.uccPaidDate)
        Me.grpSearchCriteria.Controls.Add(Me.rdoPaidDate)
        Me.grpSearchCriteria.Controls.Add(Me.rdoParticipationDate)
        Me.grpSearchCriteria.Controls.Add(Me.rdoVendorID)
        Me.grpSearchCriteria.Controls.Add(Me.rdoHouseHoldID)
        Me.grpSearchCriteria.Controls.Add(Me.rdoWICID)
        Me.grpSearchCriteria.Controls.Add(Me.rdoSerialNumber)
        Me.grpSearchCriteria.Controls.Add(Me.txtVendorID)
        Me.grpSearchCriteria.Controls.Add(Me.txtHouseholdID)
        Me.grpSearchCriteria.Controls.Add(Me.txtSerialNumber)
        Me.grpSearchCriteria.Controls.Add(Me.txtStateWICID)
        Me.grpSearchCriteria.Controls.Add(Me.txtOrgName)
        Me.grpSearchCriteria.Controls.Add(Me.lblOrgName)
        Me.grpSearchCriteria.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSearchCriteria.Location = New System.Drawing.Point(8, 12)
        Me.grpSearchCriteria.Name = "grpSearchCriteria"
        Me.grpSearchCriteria.Size = New System.Drawing.Size(208, 200)
        Me.grpSearchCriteria.TabIndex = 0
        Me.grpSearchCriteria.TabStop = False
        Me.grpSearchCriteria.Tag = "SearchCriteria"
        Me.grpSearchCriteria.Text = "Search Criteria"
        '
        'umeParticipationDate
        '
        Me.umeParticipationDate.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Date
        Me.umeParticipationDate.InputMask = "99/9999"
        Me.umeParticipationDate.Location = New System.Drawing.Point(112, 136)
        Me.umeParticipationDate.Name = "umeParticipationDate"
        Me.umeParticipationDate.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeParticipationDate.Size = New System.Drawing.Size(48, 20)
        Me.umeParticipationDate.TabIndex = 8
        Me.umeParticipationDate.Tag = "DatePrenatalCareBeganPostpartum"
        Me.umeParticipationDate.Text = "/"
        '
        'uccPaidDate
        '
        Me.uccPaidDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccPaidDate.DateButtons.Add(uccPaidDate_DateButton1)
        Me.uccPaidDate.Enabled = False
        Me.uccPaidDate.Location = New System.Drawing.Point(112, 163)
        Me.uccPaidDate.Name = "uccPaidDate"
        Me.uccPaidDate.NonAutoSizeHeight = 23
        Me.uccPaidDate.NullDateLabel = ""
        Me.uccPaidDate.Size = New System.Drawing.Size(86, 21)
        Me.uccPaidDate.TabIndex = 9
        Me.uccPaidDate.Tag = "Paid Date"
        Me.uccPaidDate.Value = resources.GetObject("uccPaidDate.Value")
        '
        'rdoPaidDate
        '
        Me.rdoPaidDate.Location = New System.Drawing.Point(4, 163)
        Me.rdoPaidDate.Name = "rdoPaidDate"
        Me.rdoPaidDate.Size = New System.Drawing.Size(100, 20)
        Me.rdoPaidDate.TabIndex = 7
        Me.rdoPaidDate.Text = "Paid Date"
        Me.rdoPaidDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdoParticipationDate
        '
        Me.rdoParticipationDate.Location = New System.Drawing.Point(4, 135)
        Me.rdoParticipationDate.Name = "rdoParticipationDate"
        Me.rdoParticipationDate.Size = New System.Drawing.Size(104, 20)
        Me.rdoParticipationDate.TabIndex = 8
        Me.rdoParticipationDate.Text = "Participation Date"
        Me.rdoParticipationDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdoVendorID
        '
        Me.rdoVendorID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoVendorID.Location = New System.Drawing.Point(12, 107)
        Me.rdoVendorID.Name = "rdoVendorID"
        Me.rdoVendorID.Size = New System.Drawing.Size(92, 20)
        Me.rdoVendorID.TabIndex = 6
        Me.rdoVendorID.Text = "Vendor ID"
        Me.rdoVendorID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdoHouseHoldID
        '
        Me.rdoHouseHoldID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoHouseHoldID.Location = New System.Drawing.Point(12, 79)
        Me.rdoHouseHoldID.Name = "rdoHouseHoldID"
        Me.rdoHouseHoldID.Size = New System.Drawing.Size(92, 20)
        Me.rdoHouseHoldID.TabIndex = 4
        Me.rdoHouseHoldID.Text = "Household ID"
        Me.rdoHouseHoldID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdoWICID
        '
        Me.rdoWICID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoWICID.Location = New System.Drawing.Point(12, 51)
        Me.rdoWICID.Name = "rdoWICID"
        Me.rdoWICID.Size = New System.Drawing.Size(92, 20)
        Me.rdoWICID.TabIndex = 2
        Me.rdoWICID.Text = "State WIC ID"
        Me.rdoWICID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdoSerialNumber
        '
        Me.rdoSerialNumber.Checked = True
        Me.rdoSerialNumber.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSerialNumber.Location = New System.Drawing.Point(12, 23)
        Me.rdoSerialNumber.Name = "rdoSerialNumber"
        Me.rdoSerialNumber.Size = New System.Drawing.Size(96, 20)
        Me.rdoSerialNumber.TabIndex = 0
        Me.rdoSerialNumber.TabStop = True
        Me.rdoSerialNumber.Text = "Benefit Number "
        Me.rdoSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVendorID
        '
        Me.txtVendorID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVendorID.Enabled = False
        Me.txtVendorID.Location = New System.Drawing.Point(112, 107)
        Me.txtVendorID.Name = "txtVendorID"
        Me.txtVendorID.Size = New System.Drawing.Size(80, 20)
        Me.txtVendorID.TabIndex = 7
        Me.txtVendorID.Tag = "VendorId"
        Me.txtVendorID.Text = ""
        '
        'txtHouseholdID
        '
        Me.txtHouseholdID.Enabled = False
        Me.txtHouseholdID.Location = New System.Drawing.Point(112, 79)
        Me.txtHouseholdID.MaxLength = 8
        Me.txtHouseholdID.Name = "txtHouseholdID"
        Me.txtHouseholdID.Size = New System.Drawing.Size(80, 20)
        Me.txtHouseholdID.TabIndex = 5
        Me.txtHouseholdID.Tag = "Householdid"
        Me.txtHouseholdID.Text = ""
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.Location = New System.Drawing.Point(112, 23)
        Me.txtSerialNumber.MaxLength = 8
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(80, 20)
        Me.txtSerialNumber.TabIndex = 1
        Me.txtSerialNumber.Tag = "Benefit Number"
        Me.txtSerialNumber.Text = ""
        '
        'txtStateWICID
        '
        Me.txtStateWICID.Enabled = False
        Me.txtStateWICID.Location = New System.Drawing.Point(112, 51)
        Me.txtStateWICID.MaxLength = 8
        Me.txtStateWICID.Name = "txtStateWICID"
        Me.txtStateWICID.Size = New System.Drawing.Size(80, 20)
        Me.txtStateWICID.TabIndex = 3
        Me.txtStateWICID.Tag = "Statewicid"
        Me.txtStateWICID.Text = ""
        '
        'txtOrgName
        '
        Me.txtOrgName.Location = New System.Drawing.Point(112, -41)
        Me.txtOrgName.Name = "txtOrgName"
        Me.txtOrgName.Size = New System.Drawing.Size(88, 20)
        Me.txtOrgName.TabIndex = 13
        Me.txtOrgName.Text = "LAKESIDE PARTNER OFFICE"
        '
        'lblOrgName
        '
        Me.lblOrgName.Location = New System.Drawing.Point(0, -41)
        Me.lblOrgName.Name = "lblOrgName"
        Me.lblOrgName.Size = New System.Drawing.Size(104, 41)
        Me.lblOrgName.TabIndex = 10
        Me.lblOrgName.Text = "Organization Name"
        Me.lblOrgName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmFoodInstrumentSearch
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(222, 251)
        Me.Controls.Add(Me.grpSearchCriteria)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Food_Instrument_Search_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFoodInstrumentSearch"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Food Instrument Search"
        Me.grpSearchCriteria.ResumeLayout(False)
        CType(Me.uccPaidDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
