<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTHouseholdDemo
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

    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSendEBTData As System.Windows.Forms.Button
    Friend WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel

    Friend WithEvents CtlEBTHouseholdDemo1 As ctlEBTHouseholdDemo
    Friend WithEvents lblPrimaryCardHolder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblClinic As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblZipCode As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCity As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAddress As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPhoneNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblHouseholdId As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnDisableCard As System.Windows.Forms.Button
    Friend WithEvents btnAssignCard As System.Windows.Forms.Button
    Friend WithEvents btnSetPrimary As System.Windows.Forms.Button
    Friend WithEvents grpHHMembers As System.Windows.Forms.GroupBox
    Friend WithEvents dgvHouseholdMembers As System.Windows.Forms.DataGridView
    Friend WithEvents uccDateOfBirth As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents grpDOB As System.Windows.Forms.GroupBox
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblState As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents StateWicID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MbrName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DOB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhoneNumber As Infragistics.Win.UltraDataGridView.UltraMaskEditorColumn
    Friend WithEvents CardNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProxySeqNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProxyTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cardholder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MbrFirstName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MbrLastName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MbrMiddleInitial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DOBChanged As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnResetPinCount As System.Windows.Forms.Button
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEBTHouseholdDemo))
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnSendEBTData = New System.Windows.Forms.Button
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblPrimaryCardHolder = New Infragistics.Win.Misc.UltraLabel
        Me.lblClinic = New Infragistics.Win.Misc.UltraLabel
        Me.lblZipCode = New Infragistics.Win.Misc.UltraLabel
        Me.lblCity = New Infragistics.Win.Misc.UltraLabel
        Me.lblAddress = New Infragistics.Win.Misc.UltraLabel
        Me.lblPhoneNumber = New Infragistics.Win.Misc.UltraLabel
        Me.lblHouseholdId = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.btnDisableCard = New System.Windows.Forms.Button
        Me.btnAssignCard = New System.Windows.Forms.Button
        Me.btnSetPrimary = New System.Windows.Forms.Button
        Me.grpHHMembers = New System.Windows.Forms.GroupBox
        Me.dgvHouseholdMembers = New System.Windows.Forms.DataGridView
        Me.StateWicID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MbrName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DOB = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PhoneNumber = New Infragistics.Win.UltraDataGridView.UltraMaskEditorColumn(Me.components)
        Me.CardNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProxySeqNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProxyTo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cardholder = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MbrFirstName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MbrLastName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MbrMiddleInitial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DOBChanged = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.uccDateOfBirth = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.grpDOB = New System.Windows.Forms.GroupBox
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.lblState = New Infragistics.Win.Misc.UltraLabel
        Me.btnResetPinCount = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbHhActStatIsOnHold = New System.Windows.Forms.RadioButton
        Me.rbHhActStatIsActive = New System.Windows.Forms.RadioButton
        Me.btnResetPin = New System.Windows.Forms.Button
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.grpHHMembers.SuspendLayout()
        CType(Me.dgvHouseholdMembers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccDateOfBirth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDOB.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(653, 520)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(95, 23)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "E&xit"
        '
        'btnSendEBTData
        '
        Me.btnSendEBTData.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSendEBTData.Location = New System.Drawing.Point(538, 520)
        Me.btnSendEBTData.Name = "btnSendEBTData"
        Me.btnSendEBTData.Size = New System.Drawing.Size(100, 23)
        Me.btnSendEBTData.TabIndex = 6
        Me.btnSendEBTData.Text = "&Send EBT Data"
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStatus.Location = New System.Drawing.Point(10, 525)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(475, 18)
        Me.lblStatus.TabIndex = 67
        Me.lblStatus.Text = "Status : Awaiting Command"
        '
        'lblPrimaryCardHolder
        '
        Appearance8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPrimaryCardHolder.Appearance = Appearance8
        Me.lblPrimaryCardHolder.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPrimaryCardHolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrimaryCardHolder.Location = New System.Drawing.Point(133, 157)
        Me.lblPrimaryCardHolder.Name = "lblPrimaryCardHolder"
        Me.lblPrimaryCardHolder.Size = New System.Drawing.Size(445, 18)
        Me.lblPrimaryCardHolder.TabIndex = 114
        Me.lblPrimaryCardHolder.Text = "Participant ID: 00000000, John Sample"
        '
        'lblClinic
        '
        Appearance7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblClinic.Appearance = Appearance7
        Me.lblClinic.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblClinic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClinic.Location = New System.Drawing.Point(133, 135)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(445, 18)
        Me.lblClinic.TabIndex = 113
        Me.lblClinic.Text = "0000 - Test Clinic"
        '
        'lblZipCode
        '
        Appearance6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblZipCode.Appearance = Appearance6
        Me.lblZipCode.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblZipCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZipCode.Location = New System.Drawing.Point(133, 115)
        Me.lblZipCode.Name = "lblZipCode"
        Me.lblZipCode.Size = New System.Drawing.Size(175, 18)
        Me.lblZipCode.TabIndex = 112
        Me.lblZipCode.Text = "66666"
        '
        'lblCity
        '
        Appearance5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCity.Appearance = Appearance5
        Me.lblCity.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.Location = New System.Drawing.Point(133, 74)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(208, 18)
        Me.lblCity.TabIndex = 111
        Me.lblCity.Text = "Somewhere"
        '
        'lblAddress
        '
        Appearance1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAddress.Appearance = Appearance1
        Me.lblAddress.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(133, 54)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(270, 18)
        Me.lblAddress.TabIndex = 110
        Me.lblAddress.Text = "1234 South Street"
        '
        'lblPhoneNumber
        '
        Appearance2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPhoneNumber.Appearance = Appearance2
        Me.lblPhoneNumber.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPhoneNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhoneNumber.Location = New System.Drawing.Point(133, 32)
        Me.lblPhoneNumber.Name = "lblPhoneNumber"
        Me.lblPhoneNumber.Size = New System.Drawing.Size(175, 18)
        Me.lblPhoneNumber.TabIndex = 109
        Me.lblPhoneNumber.Text = "(111) 222-3333"
        '
        'lblHouseholdId
        '
        Appearance3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHouseholdId.Appearance = Appearance3
        Me.lblHouseholdId.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblHouseholdId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHouseholdId.Location = New System.Drawing.Point(133, 10)
        Me.lblHouseholdId.Name = "lblHouseholdId"
        Me.lblHouseholdId.Size = New System.Drawing.Size(175, 18)
        Me.lblHouseholdId.TabIndex = 108
        Me.lblHouseholdId.Text = "00000000"
        '
        'UltraLabel5
        '
        Appearance11.TextHAlignAsString = "Right"
        Me.UltraLabel5.Appearance = Appearance11
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Location = New System.Drawing.Point(33, 135)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(85, 18)
        Me.UltraLabel5.TabIndex = 107
        Me.UltraLabel5.Text = "Clinic"
        '
        'UltraLabel6
        '
        Appearance10.TextHAlignAsString = "Right"
        Me.UltraLabel6.Appearance = Appearance10
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Location = New System.Drawing.Point(33, 115)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(85, 18)
        Me.UltraLabel6.TabIndex = 106
        Me.UltraLabel6.Text = "ZIP"
        '
        'UltraLabel4
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.UltraLabel4.Appearance = Appearance4
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Location = New System.Drawing.Point(33, 74)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(85, 18)
        Me.UltraLabel4.TabIndex = 105
        Me.UltraLabel4.Text = "City"
        '
        'UltraLabel13
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.UltraLabel13.Appearance = Appearance9
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Location = New System.Drawing.Point(33, 54)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(85, 18)
        Me.UltraLabel13.TabIndex = 104
        Me.UltraLabel13.Text = "Address"
        '
        'UltraLabel2
        '
        Appearance19.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance19
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(33, 32)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(85, 18)
        Me.UltraLabel2.TabIndex = 103
        Me.UltraLabel2.Text = "Telephone"
        '
        'UltraLabel7
        '
        Appearance24.TextHAlignAsString = "Right"
        Me.UltraLabel7.Appearance = Appearance24
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Location = New System.Drawing.Point(5, 157)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(113, 18)
        Me.UltraLabel7.TabIndex = 102
        Me.UltraLabel7.Text = "Primary Cardholder"
        '
        'UltraLabel1
        '
        Appearance23.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance23
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(33, 10)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(85, 18)
        Me.UltraLabel1.TabIndex = 101
        Me.UltraLabel1.Text = "Household ID"
        '
        'btnDisableCard
        '
        Me.btnDisableCard.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDisableCard.Location = New System.Drawing.Point(401, 3)
        Me.btnDisableCard.Name = "btnDisableCard"
        Me.btnDisableCard.Size = New System.Drawing.Size(110, 23)
        Me.btnDisableCard.TabIndex = 2
        Me.btnDisableCard.Text = "&Deactivate Account"
        '
        'btnAssignCard
        '
        Me.btnAssignCard.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAssignCard.Location = New System.Drawing.Point(95, 3)
        Me.btnAssignCard.Name = "btnAssignCard"
        Me.btnAssignCard.Size = New System.Drawing.Size(95, 23)
        Me.btnAssignCard.TabIndex = 1
        Me.btnAssignCard.Text = "&Assign Card"
        '
        'btnSetPrimary
        '
        Me.btnSetPrimary.Location = New System.Drawing.Point(3, 3)
        Me.btnSetPrimary.Name = "btnSetPrimary"
        Me.btnSetPrimary.Size = New System.Drawing.Size(86, 23)
        Me.btnSetPrimary.TabIndex = 0
        Me.btnSetPrimary.Text = "Set as &Primary"
        '
        'grpHHMembers
        '
        Me.grpHHMembers.Controls.Add(Me.dgvHouseholdMembers)
        Me.grpHHMembers.Location = New System.Drawing.Point(12, 210)
        Me.grpHHMembers.Name = "grpHHMembers"
        Me.grpHHMembers.Size = New System.Drawing.Size(760, 210)
        Me.grpHHMembers.TabIndex = 118
        Me.grpHHMembers.TabStop = False
        Me.grpHHMembers.Text = "EBT Household Members"
        '
        'dgvHouseholdMembers
        '
        Me.dgvHouseholdMembers.AllowUserToAddRows = False
        Me.dgvHouseholdMembers.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHouseholdMembers.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvHouseholdMembers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvHouseholdMembers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.StateWicID, Me.MbrName, Me.DOB, Me.PhoneNumber, Me.CardNumber, Me.ProxySeqNumber, Me.ProxyTo, Me.Cardholder, Me.MbrFirstName, Me.MbrLastName, Me.MbrMiddleInitial, Me.DOBChanged})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHouseholdMembers.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvHouseholdMembers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvHouseholdMembers.Location = New System.Drawing.Point(3, 16)
        Me.dgvHouseholdMembers.MultiSelect = False
        Me.dgvHouseholdMembers.Name = "dgvHouseholdMembers"
        Me.dgvHouseholdMembers.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHouseholdMembers.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvHouseholdMembers.RowHeadersVisible = False
        Me.dgvHouseholdMembers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvHouseholdMembers.Size = New System.Drawing.Size(754, 191)
        Me.dgvHouseholdMembers.TabIndex = 3
        '
        'StateWicID
        '
        Me.StateWicID.HeaderText = "State WIC ID"
        Me.StateWicID.Name = "StateWicID"
        Me.StateWicID.ReadOnly = True
        Me.StateWicID.Width = 130
        '
        'MbrName
        '
        Me.MbrName.HeaderText = "Name"
        Me.MbrName.Name = "MbrName"
        Me.MbrName.ReadOnly = True
        Me.MbrName.Width = 200
        '
        'DOB
        '
        Me.DOB.HeaderText = "Date of Birth"
        Me.DOB.Name = "DOB"
        Me.DOB.ReadOnly = True
        '
        'PhoneNumber
        '
        Me.PhoneNumber.DefaultNewRowValue = resources.GetObject("PhoneNumber.DefaultNewRowValue")
        Me.PhoneNumber.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.PhoneNumber.HeaderText = "Telephone"
        Me.PhoneNumber.MaskInput = "999-999-9999"
        Me.PhoneNumber.Name = "PhoneNumber"
        Me.PhoneNumber.PadChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PhoneNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PhoneNumber.ReadOnly = True
        Me.PhoneNumber.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PhoneNumber.SpinButtonAlignment = Infragistics.Win.SpinButtonDisplayStyle.None
        '
        'CardNumber
        '
        Me.CardNumber.HeaderText = "Card Number"
        Me.CardNumber.Name = "CardNumber"
        Me.CardNumber.ReadOnly = True
        Me.CardNumber.Width = 200
        '
        'ProxySeqNumber
        '
        Me.ProxySeqNumber.HeaderText = "ProxySeqNumber"
        Me.ProxySeqNumber.Name = "ProxySeqNumber"
        Me.ProxySeqNumber.ReadOnly = True
        Me.ProxySeqNumber.Visible = False
        '
        'ProxyTo
        '
        Me.ProxyTo.HeaderText = "ProxyTo"
        Me.ProxyTo.Name = "ProxyTo"
        Me.ProxyTo.ReadOnly = True
        Me.ProxyTo.Visible = False
        '
        'Cardholder
        '
        Me.Cardholder.HeaderText = "Cardholder"
        Me.Cardholder.Name = "Cardholder"
        Me.Cardholder.ReadOnly = True
        Me.Cardholder.Visible = False
        '
        'MbrFirstName
        '
        Me.MbrFirstName.HeaderText = "MbrFirstName"
        Me.MbrFirstName.Name = "MbrFirstName"
        Me.MbrFirstName.ReadOnly = True
        Me.MbrFirstName.Visible = False
        '
        'MbrLastName
        '
        Me.MbrLastName.HeaderText = "MbrLastName"
        Me.MbrLastName.Name = "MbrLastName"
        Me.MbrLastName.ReadOnly = True
        Me.MbrLastName.Visible = False
        '
        'MbrMiddleInitial
        '
        Me.MbrMiddleInitial.HeaderText = "MbrMiddleInitial"
        Me.MbrMiddleInitial.Name = "MbrMiddleInitial"
        Me.MbrMiddleInitial.ReadOnly = True
        Me.MbrMiddleInitial.Visible = False
        '
        'DOBChanged
        '
        Me.DOBChanged.HeaderText = "DOBChanged"
        Me.DOBChanged.Name = "DOBChanged"
        Me.DOBChanged.ReadOnly = True
        Me.DOBChanged.Visible = False
        '
        'uccDateOfBirth
        '
        Me.uccDateOfBirth.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateOfBirth.DateButtons.Add(DateButton1)
        Me.uccDateOfBirth.Enabled = False
        Me.uccDateOfBirth.Location = New System.Drawing.Point(19, 18)
        Me.uccDateOfBirth.Name = "uccDateOfBirth"
        Me.uccDateOfBirth.NonAutoSizeHeight = 23
        Me.uccDateOfBirth.NullDateLabel = ""
        Me.uccDateOfBirth.Size = New System.Drawing.Size(84, 21)
        Me.uccDateOfBirth.TabIndex = 4
        Me.uccDateOfBirth.Tag = "DateOfBirth"
        Me.uccDateOfBirth.Value = New Date(2009, 8, 11, 0, 0, 0, 0)
        Me.uccDateOfBirth.Visible = False
        '
        'btnUpdate
        '
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.Location = New System.Drawing.Point(120, 17)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdate.TabIndex = 5
        Me.btnUpdate.Text = "&Update"
        Me.btnUpdate.Visible = False
        '
        'grpDOB
        '
        Me.grpDOB.Controls.Add(Me.btnUpdate)
        Me.grpDOB.Controls.Add(Me.uccDateOfBirth)
        Me.grpDOB.Location = New System.Drawing.Point(15, 447)
        Me.grpDOB.Name = "grpDOB"
        Me.grpDOB.Size = New System.Drawing.Size(223, 48)
        Me.grpDOB.TabIndex = 122
        Me.grpDOB.TabStop = False
        Me.grpDOB.Text = "Authorized Representative DOB"
        '
        'UltraLabel3
        '
        Appearance25.TextHAlignAsString = "Right"
        Me.UltraLabel3.Appearance = Appearance25
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Location = New System.Drawing.Point(33, 95)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(85, 18)
        Me.UltraLabel3.TabIndex = 123
        Me.UltraLabel3.Text = "State"
        '
        'lblState
        '
        Appearance20.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblState.Appearance = Appearance20
        Me.lblState.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState.Location = New System.Drawing.Point(133, 95)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(208, 18)
        Me.lblState.TabIndex = 124
        Me.lblState.Text = "HE"
        '
        'btnResetPinCount
        '
        Me.btnResetPinCount.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnResetPinCount.Location = New System.Drawing.Point(196, 3)
        Me.btnResetPinCount.Name = "btnResetPinCount"
        Me.btnResetPinCount.Size = New System.Drawing.Size(124, 23)
        Me.btnResetPinCount.TabIndex = 125
        Me.btnResetPinCount.Text = "&Reset Bad PIN Count"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbHhActStatIsOnHold)
        Me.GroupBox1.Controls.Add(Me.rbHhActStatIsActive)
        Me.GroupBox1.Location = New System.Drawing.Point(603, 126)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(154, 38)
        Me.GroupBox1.TabIndex = 126
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Account Status"
        '
        'rbHhActStatIsOnHold
        '
        Me.rbHhActStatIsOnHold.AutoSize = True
        Me.rbHhActStatIsOnHold.Location = New System.Drawing.Point(79, 14)
        Me.rbHhActStatIsOnHold.Name = "rbHhActStatIsOnHold"
        Me.rbHhActStatIsOnHold.Size = New System.Drawing.Size(64, 17)
        Me.rbHhActStatIsOnHold.TabIndex = 1
        Me.rbHhActStatIsOnHold.Text = "On Hold"
        Me.rbHhActStatIsOnHold.UseVisualStyleBackColor = True
        '
        'rbHhActStatIsActive
        '
        Me.rbHhActStatIsActive.AutoSize = True
        Me.rbHhActStatIsActive.Checked = True
        Me.rbHhActStatIsActive.Location = New System.Drawing.Point(18, 14)
        Me.rbHhActStatIsActive.Name = "rbHhActStatIsActive"
        Me.rbHhActStatIsActive.Size = New System.Drawing.Size(55, 17)
        Me.rbHhActStatIsActive.TabIndex = 0
        Me.rbHhActStatIsActive.TabStop = True
        Me.rbHhActStatIsActive.Text = "Active"
        Me.rbHhActStatIsActive.UseVisualStyleBackColor = True
        '
        'btnResetPin
        '
        Me.btnResetPin.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnResetPin.Location = New System.Drawing.Point(326, 3)
        Me.btnResetPin.Name = "btnResetPin"
        Me.btnResetPin.Size = New System.Drawing.Size(69, 23)
        Me.btnResetPin.TabIndex = 127
        Me.btnResetPin.Text = "R&eset PIN"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.btnDisableCard)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnResetPin)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnResetPinCount)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnAssignCard)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSetPrimary)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(249, 181)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(514, 32)
        Me.FlowLayoutPanel1.TabIndex = 128
        '
        'frmEBTHouseholdDemo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(775, 563)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.grpDOB)
        Me.Controls.Add(Me.grpHHMembers)
        Me.Controls.Add(Me.lblPrimaryCardHolder)
        Me.Controls.Add(Me.lblClinic)
        Me.Controls.Add(Me.lblZipCode)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.lblPhoneNumber)
        Me.Controls.Add(Me.lblHouseholdId)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.UltraLabel13)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSendEBTData)
        Me.Controls.Add(Me.lblStatus)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEBTHouseholdDemo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EBT Household Demographics"
        Me.grpHHMembers.ResumeLayout(False)
        CType(Me.dgvHouseholdMembers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccDateOfBirth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDOB.ResumeLayout(False)
        Me.grpDOB.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbHhActStatIsOnHold As System.Windows.Forms.RadioButton
    Friend WithEvents rbHhActStatIsActive As System.Windows.Forms.RadioButton
    Friend WithEvents btnResetPin As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
End Class
