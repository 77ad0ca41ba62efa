<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditCorporateOwner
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
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditCorporateOwner))
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lblTelephoneNumber = New System.Windows.Forms.Label
        Me.lblPercentOwned = New System.Windows.Forms.Label
        Me.lblSalutation = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.umeTelephoneNumber = New WIC.Windows.Common.UltraMaskedEditControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblLastName = New System.Windows.Forms.Label
        Me.lblSSN = New System.Windows.Forms.Label
        Me.umeSSN = New WIC.Windows.Common.UltraMaskedEditControl
        Me.txtEmailAddress = New WIC.Windows.Common.MaskableTextBox
        Me.lblEmailAddress = New System.Windows.Forms.Label
        Me.lblDateAssociated = New System.Windows.Forms.Label
        Me.lblDateDisassociated = New System.Windows.Forms.Label
        Me.uccDateDisassociated = New WIC.Windows.Common.CalendarControl
        Me.uccDateAssociated = New WIC.Windows.Common.CalendarControl
        Me.uccBirthDate = New WIC.Windows.Common.CalendarControl
        Me.lblBirthDate = New System.Windows.Forms.Label
        Me.umePercentOwned = New WIC.Windows.Common.UltraMaskedEditControl
        Me.grpAddresses = New System.Windows.Forms.GroupBox
        Me.dgvAddresses = New System.Windows.Forms.DataGridView
        Me.colAddressEdit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colAddressCrossRefID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAddressType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAddressTypeDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAddress1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAddress2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAddressCity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAddressState = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAddressZip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cboSalutation = New System.Windows.Forms.ComboBox
        Me.cboTitle = New System.Windows.Forms.ComboBox
        Me.pnlAddEdit = New System.Windows.Forms.Panel
        Me.btnLookup = New System.Windows.Forms.Button
        Me.DataGridViewButtonColumn1 = New System.Windows.Forms.DataGridViewButtonColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblPercent = New System.Windows.Forms.Label
        CType(Me.uccDateDisassociated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccDateAssociated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccBirthDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAddresses.SuspendLayout()
        CType(Me.dgvAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTelephoneNumber
        '
        Me.lblTelephoneNumber.Location = New System.Drawing.Point(52, 87)
        Me.lblTelephoneNumber.Name = "lblTelephoneNumber"
        Me.lblTelephoneNumber.Size = New System.Drawing.Size(106, 18)
        Me.lblTelephoneNumber.TabIndex = 12
        Me.lblTelephoneNumber.Text = "Telephone"
        Me.lblTelephoneNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPercentOwned
        '
        Me.lblPercentOwned.Location = New System.Drawing.Point(52, 139)
        Me.lblPercentOwned.Name = "lblPercentOwned"
        Me.lblPercentOwned.Size = New System.Drawing.Size(106, 18)
        Me.lblPercentOwned.TabIndex = 20
        Me.lblPercentOwned.Text = "Percent Owned"
        Me.lblPercentOwned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSalutation
        '
        Me.lblSalutation.Location = New System.Drawing.Point(52, 9)
        Me.lblSalutation.Name = "lblSalutation"
        Me.lblSalutation.Size = New System.Drawing.Size(106, 18)
        Me.lblSalutation.TabIndex = 0
        Me.lblSalutation.Text = "Salutation"
        Me.lblSalutation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(651, 272)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(570, 272)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "OK"
        '
        'umeTelephoneNumber
        '
        Me.umeTelephoneNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeTelephoneNumber.InputMask = "999-999-9999"
        Me.umeTelephoneNumber.Location = New System.Drawing.Point(162, 85)
        Me.umeTelephoneNumber.Name = "umeTelephoneNumber"
        Me.umeTelephoneNumber.Size = New System.Drawing.Size(84, 20)
        Me.umeTelephoneNumber.TabIndex = 7
        Me.umeTelephoneNumber.Tag = "TelephoneNumber"
        Me.umeTelephoneNumber.Text = "--"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(162, 33)
        Me.txtFirstName.MaxLength = 20
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(134, 20)
        Me.txtFirstName.TabIndex = 3
        Me.txtFirstName.Tag = "FirstName"
        '
        'lblFirstName
        '
        Me.lblFirstName.Location = New System.Drawing.Point(52, 35)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(106, 18)
        Me.lblFirstName.TabIndex = 4
        Me.lblFirstName.Text = "First Name"
        Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(318, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(72, 18)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "Title"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(394, 33)
        Me.txtLastName.MaxLength = 25
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(200, 20)
        Me.txtLastName.TabIndex = 4
        Me.txtLastName.Tag = "LastName"
        '
        'lblLastName
        '
        Me.lblLastName.Location = New System.Drawing.Point(318, 35)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(72, 18)
        Me.lblLastName.TabIndex = 6
        Me.lblLastName.Text = "Last Name"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSSN
        '
        Me.lblSSN.Location = New System.Drawing.Point(266, 61)
        Me.lblSSN.Name = "lblSSN"
        Me.lblSSN.Size = New System.Drawing.Size(124, 18)
        Me.lblSSN.TabIndex = 10
        Me.lblSSN.Text = "Social Security Number"
        Me.lblSSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeSSN
        '
        Me.umeSSN.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeSSN.InputMask = "999-99-9999"
        Me.umeSSN.Location = New System.Drawing.Point(394, 59)
        Me.umeSSN.Name = "umeSSN"
        Me.umeSSN.Size = New System.Drawing.Size(68, 20)
        Me.umeSSN.TabIndex = 6
        Me.umeSSN.Tag = "SSN"
        Me.umeSSN.Text = "-"
        '
        'txtEmailAddress
        '
        Me.txtEmailAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmailAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmailAddress.Location = New System.Drawing.Point(394, 85)
        Me.txtEmailAddress.MaxLength = 100
        Me.txtEmailAddress.Name = "txtEmailAddress"
        Me.txtEmailAddress.Pattern = Nothing
        Me.txtEmailAddress.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtEmailAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmailAddress.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtEmailAddress.Size = New System.Drawing.Size(200, 20)
        Me.txtEmailAddress.TabIndex = 8
        Me.txtEmailAddress.Tag = "EmailAddress"
        Me.txtEmailAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblEmailAddress
        '
        Me.lblEmailAddress.Location = New System.Drawing.Point(310, 87)
        Me.lblEmailAddress.Name = "lblEmailAddress"
        Me.lblEmailAddress.Size = New System.Drawing.Size(80, 18)
        Me.lblEmailAddress.TabIndex = 14
        Me.lblEmailAddress.Text = "E-mail"
        Me.lblEmailAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateAssociated
        '
        Me.lblDateAssociated.Location = New System.Drawing.Point(52, 113)
        Me.lblDateAssociated.Name = "lblDateAssociated"
        Me.lblDateAssociated.Size = New System.Drawing.Size(106, 18)
        Me.lblDateAssociated.TabIndex = 16
        Me.lblDateAssociated.Text = "Date Associated"
        Me.lblDateAssociated.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateDisassociated
        '
        Me.lblDateDisassociated.Location = New System.Drawing.Point(286, 113)
        Me.lblDateDisassociated.Name = "lblDateDisassociated"
        Me.lblDateDisassociated.Size = New System.Drawing.Size(104, 18)
        Me.lblDateDisassociated.TabIndex = 18
        Me.lblDateDisassociated.Text = "Date Disassociated"
        Me.lblDateDisassociated.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccDateDisassociated
        '
        Me.uccDateDisassociated.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateDisassociated.DateButtons.Add(DateButton1)
        Me.uccDateDisassociated.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccDateDisassociated.Location = New System.Drawing.Point(394, 110)
        Me.uccDateDisassociated.MonthScrollChange = 1
        Me.uccDateDisassociated.Name = "uccDateDisassociated"
        Me.uccDateDisassociated.NonAutoSizeHeight = 23
        Me.uccDateDisassociated.NullDateLabel = ""
        Me.uccDateDisassociated.Size = New System.Drawing.Size(92, 21)
        Me.uccDateDisassociated.TabIndex = 10
        Me.uccDateDisassociated.Tag = "DateDisassociated"
        Me.uccDateDisassociated.Value = resources.GetObject("uccDateDisassociated.Value")
        Me.uccDateDisassociated.YearScrollChange = 1
        '
        'uccDateAssociated
        '
        Me.uccDateAssociated.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateAssociated.DateButtons.Add(DateButton2)
        Me.uccDateAssociated.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccDateAssociated.Location = New System.Drawing.Point(162, 110)
        Me.uccDateAssociated.MonthScrollChange = 1
        Me.uccDateAssociated.Name = "uccDateAssociated"
        Me.uccDateAssociated.NonAutoSizeHeight = 23
        Me.uccDateAssociated.NullDateLabel = ""
        Me.uccDateAssociated.Size = New System.Drawing.Size(92, 21)
        Me.uccDateAssociated.TabIndex = 9
        Me.uccDateAssociated.Tag = "DateAssociated"
        Me.uccDateAssociated.Value = resources.GetObject("uccDateAssociated.Value")
        Me.uccDateAssociated.YearScrollChange = 1
        '
        'uccBirthDate
        '
        Me.uccBirthDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccBirthDate.DateButtons.Add(DateButton3)
        Me.uccBirthDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccBirthDate.Location = New System.Drawing.Point(162, 58)
        Me.uccBirthDate.MonthScrollChange = 1
        Me.uccBirthDate.Name = "uccBirthDate"
        Me.uccBirthDate.NonAutoSizeHeight = 23
        Me.uccBirthDate.NullDateLabel = ""
        Me.uccBirthDate.Size = New System.Drawing.Size(92, 21)
        Me.uccBirthDate.TabIndex = 5
        Me.uccBirthDate.Tag = "DateOfBirth"
        Me.uccBirthDate.Value = resources.GetObject("uccBirthDate.Value")
        Me.uccBirthDate.YearScrollChange = 1
        '
        'lblBirthDate
        '
        Me.lblBirthDate.Location = New System.Drawing.Point(52, 61)
        Me.lblBirthDate.Name = "lblBirthDate"
        Me.lblBirthDate.Size = New System.Drawing.Size(106, 18)
        Me.lblBirthDate.TabIndex = 8
        Me.lblBirthDate.Text = "Date of Birth"
        Me.lblBirthDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umePercentOwned
        '
        Me.umePercentOwned.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umePercentOwned.InputMask = "nnn.nn"
        Me.umePercentOwned.Location = New System.Drawing.Point(162, 137)
        Me.umePercentOwned.Name = "umePercentOwned"
        Me.umePercentOwned.Size = New System.Drawing.Size(42, 20)
        Me.umePercentOwned.TabIndex = 11
        Me.umePercentOwned.Tag = "PercentOwned"
        Me.umePercentOwned.Text = "-"
        '
        'grpAddresses
        '
        Me.grpAddresses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAddresses.BackColor = System.Drawing.Color.Transparent
        Me.grpAddresses.Controls.Add(Me.dgvAddresses)
        Me.grpAddresses.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpAddresses.Location = New System.Drawing.Point(12, 170)
        Me.grpAddresses.Name = "grpAddresses"
        Me.grpAddresses.Size = New System.Drawing.Size(712, 96)
        Me.grpAddresses.TabIndex = 23
        Me.grpAddresses.TabStop = False
        Me.grpAddresses.Text = "Addresses"
        '
        'dgvAddresses
        '
        Me.dgvAddresses.AllowUserToAddRows = False
        Me.dgvAddresses.AllowUserToDeleteRows = False
        Me.dgvAddresses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvAddresses.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvAddresses.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAddresses.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAddressEdit, Me.colAddressCrossRefID, Me.colAddressType, Me.colAddressTypeDesc, Me.colAddress1, Me.colAddress2, Me.colAddressCity, Me.colAddressState, Me.colAddressZip})
        Me.dgvAddresses.Location = New System.Drawing.Point(13, 19)
        Me.dgvAddresses.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvAddresses.MultiSelect = False
        Me.dgvAddresses.Name = "dgvAddresses"
        Me.dgvAddresses.ReadOnly = True
        Me.dgvAddresses.RowHeadersVisible = False
        Me.dgvAddresses.RowTemplate.Height = 20
        Me.dgvAddresses.Size = New System.Drawing.Size(686, 69)
        Me.dgvAddresses.StandardTab = True
        Me.dgvAddresses.TabIndex = 0
        Me.dgvAddresses.Tag = "AddressGrid"
        '
        'colAddressEdit
        '
        Me.colAddressEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.colAddressEdit.HeaderText = ""
        Me.colAddressEdit.Name = "colAddressEdit"
        Me.colAddressEdit.ReadOnly = True
        Me.colAddressEdit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAddressEdit.Text = "Edit"
        Me.colAddressEdit.UseColumnTextForButtonValue = True
        Me.colAddressEdit.Width = 50
        '
        'colAddressCrossRefID
        '
        Me.colAddressCrossRefID.HeaderText = "CrossRefID"
        Me.colAddressCrossRefID.Name = "colAddressCrossRefID"
        Me.colAddressCrossRefID.ReadOnly = True
        Me.colAddressCrossRefID.Visible = False
        '
        'colAddressType
        '
        Me.colAddressType.HeaderText = "Type Code"
        Me.colAddressType.MaxInputLength = 50
        Me.colAddressType.Name = "colAddressType"
        Me.colAddressType.ReadOnly = True
        Me.colAddressType.Visible = False
        '
        'colAddressTypeDesc
        '
        Me.colAddressTypeDesc.HeaderText = "Type"
        Me.colAddressTypeDesc.Name = "colAddressTypeDesc"
        Me.colAddressTypeDesc.ReadOnly = True
        '
        'colAddress1
        '
        Me.colAddress1.HeaderText = "Address 1"
        Me.colAddress1.Name = "colAddress1"
        Me.colAddress1.ReadOnly = True
        Me.colAddress1.Width = 150
        '
        'colAddress2
        '
        Me.colAddress2.HeaderText = "Address 2"
        Me.colAddress2.Name = "colAddress2"
        Me.colAddress2.ReadOnly = True
        Me.colAddress2.Width = 120
        '
        'colAddressCity
        '
        Me.colAddressCity.HeaderText = "City"
        Me.colAddressCity.Name = "colAddressCity"
        Me.colAddressCity.ReadOnly = True
        Me.colAddressCity.Width = 125
        '
        'colAddressState
        '
        Me.colAddressState.HeaderText = "State"
        Me.colAddressState.Name = "colAddressState"
        Me.colAddressState.ReadOnly = True
        Me.colAddressState.Width = 50
        '
        'colAddressZip
        '
        Me.colAddressZip.HeaderText = "ZIP"
        Me.colAddressZip.Name = "colAddressZip"
        Me.colAddressZip.ReadOnly = True
        Me.colAddressZip.Width = 75
        '
        'cboSalutation
        '
        Me.cboSalutation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSalutation.FormattingEnabled = True
        Me.cboSalutation.Location = New System.Drawing.Point(162, 6)
        Me.cboSalutation.Name = "cboSalutation"
        Me.cboSalutation.Size = New System.Drawing.Size(61, 21)
        Me.cboSalutation.TabIndex = 1
        Me.cboSalutation.Tag = "Salutation"
        '
        'cboTitle
        '
        Me.cboTitle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTitle.FormattingEnabled = True
        Me.cboTitle.Location = New System.Drawing.Point(394, 8)
        Me.cboTitle.Name = "cboTitle"
        Me.cboTitle.Size = New System.Drawing.Size(182, 21)
        Me.cboTitle.TabIndex = 2
        Me.cboTitle.Tag = "Title"
        '
        'pnlAddEdit
        '
        Me.pnlAddEdit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlAddEdit.Location = New System.Drawing.Point(175, 15)
        Me.pnlAddEdit.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlAddEdit.Name = "pnlAddEdit"
        Me.pnlAddEdit.Size = New System.Drawing.Size(0, 0)
        Me.pnlAddEdit.TabIndex = 28
        Me.pnlAddEdit.Visible = False
        '
        'btnLookup
        '
        Me.btnLookup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLookup.Location = New System.Drawing.Point(12, 9)
        Me.btnLookup.Margin = New System.Windows.Forms.Padding(0)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(75, 23)
        Me.btnLookup.TabIndex = 0
        Me.btnLookup.Text = "&Lookup"
        Me.btnLookup.Visible = False
        '
        'DataGridViewButtonColumn1
        '
        Me.DataGridViewButtonColumn1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DataGridViewButtonColumn1.HeaderText = ""
        Me.DataGridViewButtonColumn1.Name = "DataGridViewButtonColumn1"
        Me.DataGridViewButtonColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonColumn1.Text = "Edit"
        Me.DataGridViewButtonColumn1.UseColumnTextForButtonValue = True
        Me.DataGridViewButtonColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "CrossRefID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Type Code"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 50
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Address 1"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 150
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Address 2"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 120
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "City"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 125
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "State"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 50
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "ZIP"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 75
        '
        'lblPercent
        '
        Me.lblPercent.Location = New System.Drawing.Point(207, 139)
        Me.lblPercent.Name = "LblPercent"
        Me.lblPercent.Size = New System.Drawing.Size(14, 18)
        Me.lblPercent.TabIndex = 29
        Me.lblPercent.Text = "%"
        Me.lblPercent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmEditCorporateOwner
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(738, 302)
        Me.Controls.Add(Me.lblPercent)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.pnlAddEdit)
        Me.Controls.Add(Me.cboTitle)
        Me.Controls.Add(Me.cboSalutation)
        Me.Controls.Add(Me.grpAddresses)
        Me.Controls.Add(Me.umePercentOwned)
        Me.Controls.Add(Me.uccBirthDate)
        Me.Controls.Add(Me.lblBirthDate)
        Me.Controls.Add(Me.uccDateAssociated)
        Me.Controls.Add(Me.uccDateDisassociated)
        Me.Controls.Add(Me.lblDateDisassociated)
        Me.Controls.Add(Me.lblDateAssociated)
        Me.Controls.Add(Me.txtEmailAddress)
        Me.Controls.Add(Me.lblEmailAddress)
        Me.Controls.Add(Me.umeSSN)
        Me.Controls.Add(Me.lblSSN)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.lblFirstName)
        Me.Controls.Add(Me.umeTelephoneNumber)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblPercentOwned)
        Me.Controls.Add(Me.lblSalutation)
        Me.Controls.Add(Me.lblTelephoneNumber)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(255, 128, 0)
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Corporate_Parent_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditCorporateOwner"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Corporate Owner"
        CType(Me.uccDateDisassociated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccDateAssociated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccBirthDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAddresses.ResumeLayout(False)
        CType(Me.dgvAddresses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPercentOwned As System.Windows.Forms.Label
    Friend WithEvents lblSalutation As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblTelephoneNumber As System.Windows.Forms.Label
    Friend WithEvents umeTelephoneNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents lblSSN As System.Windows.Forms.Label
    Friend WithEvents umeSSN As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents txtEmailAddress As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents lblEmailAddress As System.Windows.Forms.Label
    Friend WithEvents lblDateAssociated As System.Windows.Forms.Label
    Friend WithEvents lblDateDisassociated As System.Windows.Forms.Label
    Friend WithEvents uccDateDisassociated As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccDateAssociated As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccBirthDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblBirthDate As System.Windows.Forms.Label
    Friend WithEvents grpAddresses As System.Windows.Forms.GroupBox
    Friend WithEvents dgvAddresses As System.Windows.Forms.DataGridView
    Friend WithEvents colAddressEdit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colAddressCrossRefID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddressType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddressTypeDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddress1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddress2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddressCity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddressState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddressZip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cboSalutation As System.Windows.Forms.ComboBox
    Friend WithEvents cboTitle As System.Windows.Forms.ComboBox
    Friend WithEvents pnlAddEdit As System.Windows.Forms.Panel
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents DataGridViewButtonColumn1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblPercent As System.Windows.Forms.Label
    Friend WithEvents umePercentOwned As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
