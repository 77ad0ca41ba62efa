<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTFoodInstrumentSearch
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtOrgName As System.Windows.Forms.TextBox
    Friend WithEvents lblOrgName As System.Windows.Forms.Label
    Friend WithEvents grpSearchCriteria As System.Windows.Forms.GroupBox
    Friend WithEvents rdoWICID As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHouseHoldID As System.Windows.Forms.RadioButton
    Friend WithEvents rdoParticipationDate As System.Windows.Forms.Label
    Friend WithEvents rdoPaidDate As System.Windows.Forms.Label
    Friend WithEvents txtHouseholdID As System.Windows.Forms.TextBox
    Friend WithEvents txtStateWICID As System.Windows.Forms.TextBox
    Friend WithEvents uccPaidDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents umeParticipationDate As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents rdoPAN As System.Windows.Forms.RadioButton
    Friend WithEvents txtPAN As System.Windows.Forms.TextBox
    Friend WithEvents grpAdditional As System.Windows.Forms.GroupBox
<System.Diagnostics.DebuggerStepThrough()> _
 Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEBTFoodInstrumentSearch))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpSearchCriteria = New System.Windows.Forms.GroupBox
        Me.txtPAN = New System.Windows.Forms.TextBox
        Me.umeParticipationDate = New WIC.Windows.Common.UltraMaskedEditControl
        Me.uccPaidDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.rdoPaidDate = New System.Windows.Forms.Label
        Me.rdoParticipationDate = New System.Windows.Forms.Label
        Me.rdoHouseHoldID = New System.Windows.Forms.RadioButton
        Me.rdoWICID = New System.Windows.Forms.RadioButton
        Me.rdoPAN = New System.Windows.Forms.RadioButton
        Me.txtHouseholdID = New System.Windows.Forms.TextBox
        Me.txtStateWICID = New System.Windows.Forms.TextBox
        Me.txtOrgName = New System.Windows.Forms.TextBox
        Me.lblOrgName = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpAdditional = New System.Windows.Forms.GroupBox
        Me.grpSearchCriteria.SuspendLayout()
        CType(Me.uccPaidDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAdditional.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(60, 252)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 14
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(140, 252)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        '
        'grpSearchCriteria
        '
        Me.grpSearchCriteria.Controls.Add(Me.txtPAN)
        Me.grpSearchCriteria.Controls.Add(Me.rdoHouseHoldID)
        Me.grpSearchCriteria.Controls.Add(Me.rdoWICID)
        Me.grpSearchCriteria.Controls.Add(Me.rdoPAN)
        Me.grpSearchCriteria.Controls.Add(Me.txtHouseholdID)
        Me.grpSearchCriteria.Controls.Add(Me.txtStateWICID)
        Me.grpSearchCriteria.Controls.Add(Me.txtOrgName)
        Me.grpSearchCriteria.Controls.Add(Me.lblOrgName)
        Me.grpSearchCriteria.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSearchCriteria.Location = New System.Drawing.Point(8, 12)
        Me.grpSearchCriteria.Name = "grpSearchCriteria"
        Me.grpSearchCriteria.Size = New System.Drawing.Size(208, 116)
        Me.grpSearchCriteria.TabIndex = 1
        Me.grpSearchCriteria.TabStop = False
        Me.grpSearchCriteria.Tag = "SearchCriteria"
        Me.grpSearchCriteria.Text = "Search Criteria"
        '
        'txtPAN
        '
        Me.txtPAN.Enabled = False
        Me.txtPAN.Location = New System.Drawing.Point(108, 24)
        Me.txtPAN.MaxLength = 20
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(92, 20)
        Me.txtPAN.TabIndex = 6
        Me.txtPAN.Tag = "Statewicid"
        Me.txtPAN.Text = ""
        '
        'umeParticipationDate
        '
        Me.umeParticipationDate.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Date
        Me.umeParticipationDate.InputMask = "99/9999"
        Me.umeParticipationDate.Location = New System.Drawing.Point(112, 28)
        Me.umeParticipationDate.Name = "umeParticipationDate"
        Me.umeParticipationDate.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeParticipationDate.Size = New System.Drawing.Size(48, 20)
        Me.umeParticipationDate.TabIndex = 12
        Me.umeParticipationDate.Tag = "DatePrenatalCareBeganPostpartum"
        Me.umeParticipationDate.Text = "/"
        '
        'uccPaidDate
        '
        Me.uccPaidDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccPaidDate.DateButtons.Add(DateButton1)
        Me.uccPaidDate.Enabled = False
        Me.uccPaidDate.Location = New System.Drawing.Point(112, 56)
        Me.uccPaidDate.Name = "uccPaidDate"
        Me.uccPaidDate.NonAutoSizeHeight = 23
        Me.uccPaidDate.NullDateLabel = ""
        Me.uccPaidDate.Size = New System.Drawing.Size(86, 21)
        Me.uccPaidDate.TabIndex = 13
        Me.uccPaidDate.Tag = "Paid Date"
        Me.uccPaidDate.Value = CType(resources.GetObject("uccPaidDate.Value"), Object)
        '
        'rdoPaidDate
        '
        Me.rdoPaidDate.Location = New System.Drawing.Point(8, 56)
        Me.rdoPaidDate.Name = "rdoPaidDate"
        Me.rdoPaidDate.Size = New System.Drawing.Size(100, 20)
        Me.rdoPaidDate.TabIndex = 7
        Me.rdoPaidDate.Text = "Paid Date"
        Me.rdoPaidDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdoParticipationDate
        '
        Me.rdoParticipationDate.Location = New System.Drawing.Point(8, 28)
        Me.rdoParticipationDate.Name = "rdoParticipationDate"
        Me.rdoParticipationDate.Size = New System.Drawing.Size(104, 20)
        Me.rdoParticipationDate.TabIndex = 6
        Me.rdoParticipationDate.Text = "Participation Date"
        Me.rdoParticipationDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.rdoWICID.TabIndex = 3
        Me.rdoWICID.Text = "State WIC ID"
        Me.rdoWICID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdoPAN
        '
        Me.rdoPAN.Checked = True
        Me.rdoPAN.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoPAN.Location = New System.Drawing.Point(12, 23)
        Me.rdoPAN.Name = "rdoPAN"
        Me.rdoPAN.Size = New System.Drawing.Size(92, 20)
        Me.rdoPAN.TabIndex = 2
        Me.rdoPAN.TabStop = True
        Me.rdoPAN.Text = "EBT PAN#"
        Me.rdoPAN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseholdID
        '
        Me.txtHouseholdID.Enabled = False
        Me.txtHouseholdID.Location = New System.Drawing.Point(108, 79)
        Me.txtHouseholdID.MaxLength = 8
        Me.txtHouseholdID.Name = "txtHouseholdID"
        Me.txtHouseholdID.Size = New System.Drawing.Size(80, 20)
        Me.txtHouseholdID.TabIndex = 10
        Me.txtHouseholdID.Tag = "Householdid"
        Me.txtHouseholdID.Text = ""
        '
        'txtStateWICID
        '
        Me.txtStateWICID.Enabled = False
        Me.txtStateWICID.Location = New System.Drawing.Point(108, 51)
        Me.txtStateWICID.MaxLength = 8
        Me.txtStateWICID.Name = "txtStateWICID"
        Me.txtStateWICID.Size = New System.Drawing.Size(80, 20)
        Me.txtStateWICID.TabIndex = 9
        Me.txtStateWICID.Tag = "Statewicid"
        Me.txtStateWICID.Text = ""
        '
        'txtOrgName
        '
        Me.txtOrgName.Location = New System.Drawing.Point(112, -41)
        Me.txtOrgName.Name = "txtOrgName"
        Me.txtOrgName.Size = New System.Drawing.Size(88, 20)
        Me.txtOrgName.TabIndex = 13
        Me.txtOrgName.Text = "NORTHSIDE PARTNER OFFICE"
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
        'grpAdditional
        '
        Me.grpAdditional.Controls.Add(Me.umeParticipationDate)
        Me.grpAdditional.Controls.Add(Me.rdoParticipationDate)
        Me.grpAdditional.Controls.Add(Me.uccPaidDate)
        Me.grpAdditional.Controls.Add(Me.rdoPaidDate)
        Me.grpAdditional.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAdditional.Location = New System.Drawing.Point(12, 144)
        Me.grpAdditional.Name = "grpAdditional"
        Me.grpAdditional.Size = New System.Drawing.Size(204, 100)
        Me.grpAdditional.TabIndex = 16
        Me.grpAdditional.TabStop = False
        Me.grpAdditional.Text = "Additional Criteria"
        '
        'frmEBTFoodInstrumentSearch
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(226, 284)
        Me.Controls.Add(Me.grpAdditional)
        Me.Controls.Add(Me.grpSearchCriteria)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Food_Instrument_Search_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEBTFoodInstrumentSearch"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EBT Food Instrument Search"
        Me.grpSearchCriteria.ResumeLayout(False)
        CType(Me.uccPaidDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAdditional.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
