<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlEBTHouseholdDemo
    Inherits WIC.Windows.Participant.ctlParticipantControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents uccDateOfBirth As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents lblDOB As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPrimaryCardHolder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblClinic As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblZipCode As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCityState As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAddress As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPhoneNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblHouseholdId As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnDisableCard As System.Windows.Forms.Button
    Friend WithEvents btnAssignCard As System.Windows.Forms.Button
    Friend WithEvents btnSetPrimary As System.Windows.Forms.Button
    Friend WithEvents grpHHMembers As System.Windows.Forms.GroupBox
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dgvHouseholdMembers As System.Windows.Forms.DataGridView
    Friend WithEvents StateWicID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MbrName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DOB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhoneNumber As Infragistics.Win.UltraDataGridView.UltraMaskEditorColumn
    Friend WithEvents CardNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProxySeqNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProxyTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrimaryCardholder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim CalendarCombo_DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlEBTHouseholdDemo))
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.uccDateOfBirth = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.lblDOB = New Infragistics.Win.Misc.UltraLabel
        Me.lblPrimaryCardHolder = New Infragistics.Win.Misc.UltraLabel
        Me.lblClinic = New Infragistics.Win.Misc.UltraLabel
        Me.lblZipCode = New Infragistics.Win.Misc.UltraLabel
        Me.lblCityState = New Infragistics.Win.Misc.UltraLabel
        Me.lblAddress = New Infragistics.Win.Misc.UltraLabel
        Me.lblPhoneNumber = New Infragistics.Win.Misc.UltraLabel
        Me.lblHouseholdId = New Infragistics.Win.Misc.UltraLabel
        Me.btnDisableCard = New System.Windows.Forms.Button
        Me.btnAssignCard = New System.Windows.Forms.Button
        Me.btnSetPrimary = New System.Windows.Forms.Button
        Me.grpHHMembers = New System.Windows.Forms.GroupBox
        Me.dgvHouseholdMembers = New System.Windows.Forms.DataGridView
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.StateWicID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MbrName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DOB = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PhoneNumber = New Infragistics.Win.UltraDataGridView.UltraMaskEditorColumn(Me.components)
        Me.CardNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProxySeqNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProxyTo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PrimaryCardholder = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.uccDateOfBirth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHHMembers.SuspendLayout()
        CType(Me.dgvHouseholdMembers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uccDateOfBirth
        '
        Me.uccDateOfBirth.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateOfBirth.DateButtons.Add(CalendarCombo_DateButton1)
        Me.uccDateOfBirth.Enabled = False
        Me.uccDateOfBirth.Location = New System.Drawing.Point(375, 460)
        Me.uccDateOfBirth.Name = "uccDateOfBirth"
        Me.uccDateOfBirth.NonAutoSizeHeight = 23
        Me.uccDateOfBirth.NullDateLabel = ""
        Me.uccDateOfBirth.Size = New System.Drawing.Size(84, 21)
        Me.uccDateOfBirth.TabIndex = 103
        Me.uccDateOfBirth.Tag = "DateOfBirth"
        Me.uccDateOfBirth.Value = New Date(2009, 8, 11, 0, 0, 0, 0)
        Me.uccDateOfBirth.Visible = False
        '
        'btnUpdate
        '
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.Location = New System.Drawing.Point(290, 460)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdate.TabIndex = 102
        Me.btnUpdate.Text = "&Update"
        Me.btnUpdate.Visible = False
        '
        'lblDOB
        '
        Appearance3.TextHAlignAsString = "Center"
        Me.lblDOB.Appearance = Appearance3
        Me.lblDOB.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDOB.Enabled = False
        Me.lblDOB.Location = New System.Drawing.Point(350, 435)
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Size = New System.Drawing.Size(75, 18)
        Me.lblDOB.TabIndex = 101
        Me.lblDOB.Text = "DOB"
        Me.lblDOB.Visible = False
        '
        'lblPrimaryCardHolder
        '
        Me.lblPrimaryCardHolder.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPrimaryCardHolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrimaryCardHolder.Location = New System.Drawing.Point(145, 155)
        Me.lblPrimaryCardHolder.Name = "lblPrimaryCardHolder"
        Me.lblPrimaryCardHolder.Size = New System.Drawing.Size(445, 18)
        Me.lblPrimaryCardHolder.TabIndex = 100
        Me.lblPrimaryCardHolder.Text = "Participant ID: 00000000, Bob Dole"
        '
        'lblClinic
        '
        Me.lblClinic.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblClinic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClinic.Location = New System.Drawing.Point(145, 120)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(445, 18)
        Me.lblClinic.TabIndex = 99
        Me.lblClinic.Text = "0000 - Test Clinic"
        '
        'lblZipCode
        '
        Me.lblZipCode.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblZipCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZipCode.Location = New System.Drawing.Point(409, 95)
        Me.lblZipCode.Name = "lblZipCode"
        Me.lblZipCode.Size = New System.Drawing.Size(175, 18)
        Me.lblZipCode.TabIndex = 98
        Me.lblZipCode.Text = "66666"
        '
        'lblCityState
        '
        Me.lblCityState.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCityState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCityState.Location = New System.Drawing.Point(145, 95)
        Me.lblCityState.Name = "lblCityState"
        Me.lblCityState.Size = New System.Drawing.Size(208, 18)
        Me.lblCityState.TabIndex = 97
        Me.lblCityState.Text = "Somewhere, HE"
        '
        'lblAddress
        '
        Me.lblAddress.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(145, 70)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(270, 18)
        Me.lblAddress.TabIndex = 96
        Me.lblAddress.Text = "1234 South Street"
        '
        'lblPhoneNumber
        '
        Me.lblPhoneNumber.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPhoneNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhoneNumber.Location = New System.Drawing.Point(145, 45)
        Me.lblPhoneNumber.Name = "lblPhoneNumber"
        Me.lblPhoneNumber.Size = New System.Drawing.Size(175, 18)
        Me.lblPhoneNumber.TabIndex = 95
        Me.lblPhoneNumber.Text = "(111) 222-3333"
        '
        'lblHouseholdId
        '
        Me.lblHouseholdId.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblHouseholdId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHouseholdId.Location = New System.Drawing.Point(145, 10)
        Me.lblHouseholdId.Name = "lblHouseholdId"
        Me.lblHouseholdId.Size = New System.Drawing.Size(175, 18)
        Me.lblHouseholdId.TabIndex = 94
        Me.lblHouseholdId.Text = "00000000"
        '
        'btnDisableCard
        '
        Me.btnDisableCard.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDisableCard.Location = New System.Drawing.Point(670, 185)
        Me.btnDisableCard.Name = "btnDisableCard"
        Me.btnDisableCard.Size = New System.Drawing.Size(95, 23)
        Me.btnDisableCard.TabIndex = 82
        Me.btnDisableCard.Text = "&Disable Card"
        '
        'btnAssignCard
        '
        Me.btnAssignCard.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAssignCard.Location = New System.Drawing.Point(565, 185)
        Me.btnAssignCard.Name = "btnAssignCard"
        Me.btnAssignCard.Size = New System.Drawing.Size(95, 23)
        Me.btnAssignCard.TabIndex = 81
        Me.btnAssignCard.Text = "&Assign Card"
        '
        'btnSetPrimary
        '
        Me.btnSetPrimary.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSetPrimary.Location = New System.Drawing.Point(460, 185)
        Me.btnSetPrimary.Name = "btnSetPrimary"
        Me.btnSetPrimary.Size = New System.Drawing.Size(95, 23)
        Me.btnSetPrimary.TabIndex = 80
        Me.btnSetPrimary.Text = "Set As &Primary"
        '
        'grpHHMembers
        '
        Me.grpHHMembers.Controls.Add(Me.dgvHouseholdMembers)
        Me.grpHHMembers.Location = New System.Drawing.Point(10, 210)
        Me.grpHHMembers.Name = "grpHHMembers"
        Me.grpHHMembers.Size = New System.Drawing.Size(760, 210)
        Me.grpHHMembers.TabIndex = 92
        Me.grpHHMembers.TabStop = False
        Me.grpHHMembers.Text = "EBT Household Members"
        '
        'dgvHouseholdMembers
        '
        Me.dgvHouseholdMembers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvHouseholdMembers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.StateWicID, Me.MbrName, Me.DOB, Me.PhoneNumber, Me.CardNumber, Me.ProxySeqNumber, Me.ProxyTo, Me.PrimaryCardholder})
        Me.dgvHouseholdMembers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvHouseholdMembers.Location = New System.Drawing.Point(3, 16)
        Me.dgvHouseholdMembers.MultiSelect = False
        Me.dgvHouseholdMembers.Name = "dgvHouseholdMembers"
        Me.dgvHouseholdMembers.ReadOnly = True
        Me.dgvHouseholdMembers.RowHeadersVisible = False
        Me.dgvHouseholdMembers.Size = New System.Drawing.Size(754, 191)
        Me.dgvHouseholdMembers.TabIndex = 104
        '
        'UltraLabel5
        '
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Location = New System.Drawing.Point(45, 120)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(85, 18)
        Me.UltraLabel5.TabIndex = 91
        Me.UltraLabel5.Text = "Clinic"
        '
        'UltraLabel6
        '
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Location = New System.Drawing.Point(359, 95)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(50, 18)
        Me.UltraLabel6.TabIndex = 90
        Me.UltraLabel6.Text = "Zip"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Location = New System.Drawing.Point(45, 95)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(85, 18)
        Me.UltraLabel4.TabIndex = 89
        Me.UltraLabel4.Text = "City"
        '
        'UltraLabel13
        '
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Location = New System.Drawing.Point(45, 70)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(85, 18)
        Me.UltraLabel13.TabIndex = 88
        Me.UltraLabel13.Text = "Address"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(45, 45)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(85, 18)
        Me.UltraLabel2.TabIndex = 87
        Me.UltraLabel2.Text = "Phone #"
        '
        'UltraLabel7
        '
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Location = New System.Drawing.Point(20, 155)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(108, 18)
        Me.UltraLabel7.TabIndex = 86
        Me.UltraLabel7.Text = "Primary Card Holder"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(45, 10)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(85, 18)
        Me.UltraLabel1.TabIndex = 85
        Me.UltraLabel1.Text = "Household ID"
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
        Me.PhoneNumber.DefaultNewRowValue = CType(resources.GetObject("PhoneNumber.DefaultNewRowValue"), Object)
        Me.PhoneNumber.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.PhoneNumber.HeaderText = "Phone #"
        Me.PhoneNumber.MaskInput = "(999) 999-9999"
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
        'PrimaryCardholder
        '
        Me.PrimaryCardholder.HeaderText = "PrimaryCardholder"
        Me.PrimaryCardholder.Name = "PrimaryCardholder"
        Me.PrimaryCardholder.ReadOnly = True
        Me.PrimaryCardholder.Visible = False
        '
        'ctlEBTHouseholdDemo
        '
        Me.Controls.Add(Me.uccDateOfBirth)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.lblDOB)
        Me.Controls.Add(Me.lblPrimaryCardHolder)
        Me.Controls.Add(Me.lblClinic)
        Me.Controls.Add(Me.lblZipCode)
        Me.Controls.Add(Me.lblCityState)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.lblPhoneNumber)
        Me.Controls.Add(Me.lblHouseholdId)
        Me.Controls.Add(Me.btnDisableCard)
        Me.Controls.Add(Me.btnAssignCard)
        Me.Controls.Add(Me.btnSetPrimary)
        Me.Controls.Add(Me.grpHHMembers)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.UltraLabel13)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "ctlEBTHouseholdDemo"
        Me.Size = New System.Drawing.Size(780, 495)
        CType(Me.uccDateOfBirth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHHMembers.ResumeLayout(False)
        CType(Me.dgvHouseholdMembers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
