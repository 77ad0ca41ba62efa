<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOwnerInfo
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOwnerInfo))
        Me.lblSocialSecurityNumber = New System.Windows.Forms.Label
        Me.lblTelephoneNumber = New System.Windows.Forms.Label
        Me.txtMiddleName = New System.Windows.Forms.TextBox
        Me.lblMiddleName = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblLastName = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.lblSalutation = New System.Windows.Forms.Label
        Me.lblNumberOfNonWICStoresOwned = New System.Windows.Forms.Label
        Me.lblNumberOfWICStoresOwned = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.umeTelephoneNumber = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeSocialSecurityNumber = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeNumberOfNonWICStoresOwned = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeNumberOfWICStoresOwned = New WIC.Windows.Common.UltraMaskedEditControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpAddresses = New System.Windows.Forms.GroupBox
        Me.dgvAddresses = New System.Windows.Forms.DataGridView
        Me.cboSalutation = New System.Windows.Forms.ComboBox
        Me.pnlAddEdit = New System.Windows.Forms.Panel
        Me.btnLookup = New System.Windows.Forms.Button
        Me.umeCellPhone = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblCellPhone = New System.Windows.Forms.Label
        Me.umeFax = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblFax = New System.Windows.Forms.Label
        Me.lblEmail = New System.Windows.Forms.Label
        Me.lblBirthDate = New System.Windows.Forms.Label
        Me.lblVendorID = New System.Windows.Forms.Label
        Me.lblVendorIdVal = New System.Windows.Forms.Label
        Me.LblVendorNameVal = New System.Windows.Forms.Label
        Me.lblvendorName = New System.Windows.Forms.Label
        Me.DataGridViewButtonColumn1 = New System.Windows.Forms.DataGridViewButtonColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.uccBirthDate = New WIC.Windows.Common.CalendarControl
        Me.txtEmail = New WIC.Windows.Common.MaskableTextBox
        Me.colAddressEdit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colAddressCrossRefID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAddressType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAddressTypeDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAddress1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAddress2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAddressCity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAddressState = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAddressZip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grpAddresses.SuspendLayout()
        CType(Me.dgvAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccBirthDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSocialSecurityNumber
        '
        Me.lblSocialSecurityNumber.Location = New System.Drawing.Point(2, 65)
        Me.lblSocialSecurityNumber.Name = "lblSocialSecurityNumber"
        Me.lblSocialSecurityNumber.Size = New System.Drawing.Size(122, 18)
        Me.lblSocialSecurityNumber.TabIndex = 10
        Me.lblSocialSecurityNumber.Text = "Social Security Number"
        Me.lblSocialSecurityNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTelephoneNumber
        '
        Me.lblTelephoneNumber.Location = New System.Drawing.Point(203, 65)
        Me.lblTelephoneNumber.Name = "lblTelephoneNumber"
        Me.lblTelephoneNumber.Size = New System.Drawing.Size(59, 18)
        Me.lblTelephoneNumber.TabIndex = 8
        Me.lblTelephoneNumber.Text = "Telephone"
        Me.lblTelephoneNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMiddleName
        '
        Me.txtMiddleName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMiddleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiddleName.Location = New System.Drawing.Point(445, 34)
        Me.txtMiddleName.MaxLength = 1
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(20, 20)
        Me.txtMiddleName.TabIndex = 3
        Me.txtMiddleName.Tag = "MiddleName"
        '
        'lblMiddleName
        '
        Me.lblMiddleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMiddleName.Location = New System.Drawing.Point(418, 36)
        Me.lblMiddleName.Name = "lblMiddleName"
        Me.lblMiddleName.Size = New System.Drawing.Size(23, 18)
        Me.lblMiddleName.TabIndex = 6
        Me.lblMiddleName.Text = "MI"
        Me.lblMiddleName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLastName
        '
        Me.txtLastName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(542, 34)
        Me.txtLastName.MaxLength = 25
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(184, 20)
        Me.txtLastName.TabIndex = 4
        Me.txtLastName.Tag = "LastName"
        '
        'lblLastName
        '
        Me.lblLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastName.Location = New System.Drawing.Point(476, 36)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(60, 18)
        Me.lblLastName.TabIndex = 2
        Me.lblLastName.Text = "Last Name"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFirstName
        '
        Me.txtFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(268, 34)
        Me.txtFirstName.MaxLength = 20
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(140, 20)
        Me.txtFirstName.TabIndex = 2
        Me.txtFirstName.Tag = "FirstName"
        '
        'lblFirstName
        '
        Me.lblFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstName.Location = New System.Drawing.Point(202, 36)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(60, 18)
        Me.lblFirstName.TabIndex = 4
        Me.lblFirstName.Text = "First Name"
        Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSalutation
        '
        Me.lblSalutation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalutation.Location = New System.Drawing.Point(64, 37)
        Me.lblSalutation.Name = "lblSalutation"
        Me.lblSalutation.Size = New System.Drawing.Size(60, 18)
        Me.lblSalutation.TabIndex = 0
        Me.lblSalutation.Text = "Salutation"
        Me.lblSalutation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNumberOfNonWICStoresOwned
        '
        Me.lblNumberOfNonWICStoresOwned.Location = New System.Drawing.Point(143, 123)
        Me.lblNumberOfNonWICStoresOwned.Name = "lblNumberOfNonWICStoresOwned"
        Me.lblNumberOfNonWICStoresOwned.Size = New System.Drawing.Size(181, 18)
        Me.lblNumberOfNonWICStoresOwned.TabIndex = 12
        Me.lblNumberOfNonWICStoresOwned.Text = "Number of Non-WIC Stores Owned"
        Me.lblNumberOfNonWICStoresOwned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNumberOfWICStoresOwned
        '
        Me.lblNumberOfWICStoresOwned.Location = New System.Drawing.Point(383, 123)
        Me.lblNumberOfWICStoresOwned.Name = "lblNumberOfWICStoresOwned"
        Me.lblNumberOfWICStoresOwned.Size = New System.Drawing.Size(161, 18)
        Me.lblNumberOfWICStoresOwned.TabIndex = 14
        Me.lblNumberOfWICStoresOwned.Text = "Number of WIC Stores Owned"
        Me.lblNumberOfWICStoresOwned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(644, 267)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(564, 267)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 15
        Me.btnOK.Text = "OK"
        '
        'umeTelephoneNumber
        '
        Me.umeTelephoneNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.umeTelephoneNumber.InputMask = "999-999-9999"
        Me.umeTelephoneNumber.Location = New System.Drawing.Point(268, 63)
        Me.umeTelephoneNumber.Name = "umeTelephoneNumber"
        Me.umeTelephoneNumber.Size = New System.Drawing.Size(84, 20)
        Me.umeTelephoneNumber.TabIndex = 6
        Me.umeTelephoneNumber.Tag = "TelephoneNumber"
        Me.umeTelephoneNumber.Text = "--"
        '
        'umeSocialSecurityNumber
        '
        Me.umeSocialSecurityNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.umeSocialSecurityNumber.InputMask = "999-99-9999"
        Me.umeSocialSecurityNumber.Location = New System.Drawing.Point(127, 63)
        Me.umeSocialSecurityNumber.Name = "umeSocialSecurityNumber"
        Me.umeSocialSecurityNumber.Size = New System.Drawing.Size(70, 20)
        Me.umeSocialSecurityNumber.TabIndex = 5
        Me.umeSocialSecurityNumber.Tag = "SSN"
        Me.umeSocialSecurityNumber.Text = "--"
        '
        'umeNumberOfNonWICStoresOwned
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.umeNumberOfNonWICStoresOwned.Appearance = Appearance1
        Me.umeNumberOfNonWICStoresOwned.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.umeNumberOfNonWICStoresOwned.InputMask = "nnnn"
        Me.umeNumberOfNonWICStoresOwned.Location = New System.Drawing.Point(328, 121)
        Me.umeNumberOfNonWICStoresOwned.Name = "umeNumberOfNonWICStoresOwned"
        Me.umeNumberOfNonWICStoresOwned.Size = New System.Drawing.Size(35, 20)
        Me.umeNumberOfNonWICStoresOwned.TabIndex = 12
        Me.umeNumberOfNonWICStoresOwned.Tag = "NonWicCount"
        '
        'umeNumberOfWICStoresOwned
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.umeNumberOfWICStoresOwned.Appearance = Appearance2
        Me.umeNumberOfWICStoresOwned.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.umeNumberOfWICStoresOwned.InputMask = "nnnn"
        Me.umeNumberOfWICStoresOwned.Location = New System.Drawing.Point(553, 121)
        Me.umeNumberOfWICStoresOwned.Name = "umeNumberOfWICStoresOwned"
        Me.umeNumberOfWICStoresOwned.Size = New System.Drawing.Size(35, 20)
        Me.umeNumberOfWICStoresOwned.TabIndex = 13
        Me.umeNumberOfWICStoresOwned.Tag = "WicCount"
        '
        'grpAddresses
        '
        Me.grpAddresses.BackColor = System.Drawing.Color.Transparent
        Me.grpAddresses.Controls.Add(Me.dgvAddresses)
        Me.grpAddresses.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpAddresses.Location = New System.Drawing.Point(10, 146)
        Me.grpAddresses.Name = "grpAddresses"
        Me.grpAddresses.Size = New System.Drawing.Size(710, 116)
        Me.grpAddresses.TabIndex = 14
        Me.grpAddresses.TabStop = False
        Me.grpAddresses.Text = "Addresses"
        '
        'dgvAddresses
        '
        Me.dgvAddresses.AllowUserToAddRows = False
        Me.dgvAddresses.AllowUserToDeleteRows = False
        Me.dgvAddresses.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvAddresses.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAddresses.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAddressEdit, Me.colAddressCrossRefID, Me.colAddressType, Me.colAddressTypeDesc, Me.colAddress1, Me.colAddress2, Me.colAddressCity, Me.colAddressState, Me.colAddressZip})
        Me.dgvAddresses.Location = New System.Drawing.Point(16, 16)
        Me.dgvAddresses.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvAddresses.MultiSelect = False
        Me.dgvAddresses.Name = "dgvAddresses"
        Me.dgvAddresses.ReadOnly = True
        Me.dgvAddresses.RowHeadersVisible = False
        Me.dgvAddresses.RowTemplate.Height = 20
        Me.dgvAddresses.Size = New System.Drawing.Size(678, 89)
        Me.dgvAddresses.StandardTab = True
        Me.dgvAddresses.TabIndex = 0
        '
        'cboSalutation
        '
        Me.cboSalutation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSalutation.FormattingEnabled = True
        Me.cboSalutation.Location = New System.Drawing.Point(127, 34)
        Me.cboSalutation.Name = "cboSalutation"
        Me.cboSalutation.Size = New System.Drawing.Size(61, 21)
        Me.cboSalutation.TabIndex = 1
        Me.cboSalutation.Tag = "Salutation"
        '
        'pnlAddEdit
        '
        Me.pnlAddEdit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlAddEdit.Location = New System.Drawing.Point(180, 15)
        Me.pnlAddEdit.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlAddEdit.Name = "pnlAddEdit"
        Me.pnlAddEdit.Size = New System.Drawing.Size(0, 0)
        Me.pnlAddEdit.TabIndex = 27
        Me.pnlAddEdit.Visible = False
        '
        'btnLookup
        '
        Me.btnLookup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLookup.Location = New System.Drawing.Point(21, 269)
        Me.btnLookup.Margin = New System.Windows.Forms.Padding(0)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(75, 23)
        Me.btnLookup.TabIndex = 28
        Me.btnLookup.Text = "&Lookup"
        Me.btnLookup.Visible = False
        '
        'umeCellPhone
        '
        Me.umeCellPhone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.umeCellPhone.InputMask = "999-999-9999"
        Me.umeCellPhone.Location = New System.Drawing.Point(445, 63)
        Me.umeCellPhone.Name = "umeCellPhone"
        Me.umeCellPhone.Size = New System.Drawing.Size(84, 20)
        Me.umeCellPhone.TabIndex = 7
        Me.umeCellPhone.Tag = "CellPhone"
        Me.umeCellPhone.Text = "--"
        '
        'lblCellPhone
        '
        Me.lblCellPhone.Location = New System.Drawing.Point(371, 65)
        Me.lblCellPhone.Name = "lblCellPhone"
        Me.lblCellPhone.Size = New System.Drawing.Size(70, 18)
        Me.lblCellPhone.TabIndex = 31
        Me.lblCellPhone.Text = "Cell Phone"
        Me.lblCellPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeFax
        '
        Me.umeFax.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.umeFax.InputMask = "999-999-9999"
        Me.umeFax.Location = New System.Drawing.Point(579, 63)
        Me.umeFax.Name = "umeFax"
        Me.umeFax.Size = New System.Drawing.Size(84, 20)
        Me.umeFax.TabIndex = 8
        Me.umeFax.Tag = "Fax"
        Me.umeFax.Text = "--"
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(540, 65)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(34, 18)
        Me.lblFax.TabIndex = 33
        Me.lblFax.Text = "Fax"
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEmail
        '
        Me.lblEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(64, 95)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(60, 18)
        Me.lblEmail.TabIndex = 35
        Me.lblEmail.Text = "E-mail"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBirthDate
        '
        Me.lblBirthDate.Location = New System.Drawing.Point(458, 94)
        Me.lblBirthDate.Name = "lblBirthDate"
        Me.lblBirthDate.Size = New System.Drawing.Size(78, 18)
        Me.lblBirthDate.TabIndex = 41
        Me.lblBirthDate.Text = "Date of Birth"
        Me.lblBirthDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorID
        '
        Me.lblVendorID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVendorID.Location = New System.Drawing.Point(64, 9)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.Size = New System.Drawing.Size(60, 18)
        Me.lblVendorID.TabIndex = 42
        Me.lblVendorID.Text = "Vendor ID"
        Me.lblVendorID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorIdVal
        '
        Me.lblVendorIdVal.BackColor = System.Drawing.Color.Transparent
        Me.lblVendorIdVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorIdVal.Location = New System.Drawing.Point(127, 7)
        Me.lblVendorIdVal.Name = "lblVendorIdVal"
        Me.lblVendorIdVal.Size = New System.Drawing.Size(59, 20)
        Me.lblVendorIdVal.TabIndex = 43
        Me.lblVendorIdVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblVendorNameVal
        '
        Me.LblVendorNameVal.BackColor = System.Drawing.Color.Transparent
        Me.LblVendorNameVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LblVendorNameVal.Location = New System.Drawing.Point(268, 7)
        Me.LblVendorNameVal.Name = "LblVendorNameVal"
        Me.LblVendorNameVal.Size = New System.Drawing.Size(454, 20)
        Me.LblVendorNameVal.TabIndex = 45
        Me.LblVendorNameVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblvendorName
        '
        Me.lblvendorName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvendorName.Location = New System.Drawing.Point(184, 9)
        Me.lblvendorName.Name = "lblvendorName"
        Me.lblvendorName.Size = New System.Drawing.Size(78, 18)
        Me.lblvendorName.TabIndex = 44
        Me.lblvendorName.Text = "Vendor Name"
        Me.lblvendorName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DataGridViewButtonColumn1
        '
        Me.DataGridViewButtonColumn1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DataGridViewButtonColumn1.HeaderText = ""
        Me.DataGridViewButtonColumn1.Name = "DataGridViewButtonColumn1"
        Me.DataGridViewButtonColumn1.ReadOnly = True
        Me.DataGridViewButtonColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonColumn1.Text = "Edit"
        Me.DataGridViewButtonColumn1.UseColumnTextForButtonValue = True
        Me.DataGridViewButtonColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "CrossRefID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Type Code"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 50
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Address 1"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 150
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Address 2"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 120
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "City"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 125
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "State"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 50
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "ZIP"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 75
        '
        'uccBirthDate
        '
        Me.uccBirthDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccBirthDate.DateButtons.Add(DateButton1)
        Me.uccBirthDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccBirthDate.Location = New System.Drawing.Point(542, 91)
        Me.uccBirthDate.Name = "uccBirthDate"
        Me.uccBirthDate.NonAutoSizeHeight = 23
        Me.uccBirthDate.NullDateLabel = ""
        Me.uccBirthDate.Size = New System.Drawing.Size(92, 21)
        Me.uccBirthDate.TabIndex = 10
        Me.uccBirthDate.Tag = "DateOfBirth"
        Me.uccBirthDate.Value = resources.GetObject("uccBirthDate.Value")
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmail.Location = New System.Drawing.Point(127, 93)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Pattern = Nothing
        Me.txtEmail.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmail.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.HelpProvider1.SetShowHelp(Me.txtEmail, False)
        Me.txtEmail.Size = New System.Drawing.Size(325, 20)
        Me.txtEmail.TabIndex = 9
        Me.txtEmail.Tag = "Email"
        Me.txtEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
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
        'frmOwnerInfo
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(731, 300)
        Me.Controls.Add(Me.LblVendorNameVal)
        Me.Controls.Add(Me.lblvendorName)
        Me.Controls.Add(Me.lblVendorIdVal)
        Me.Controls.Add(Me.lblVendorID)
        Me.Controls.Add(Me.uccBirthDate)
        Me.Controls.Add(Me.lblBirthDate)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.umeFax)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.umeCellPhone)
        Me.Controls.Add(Me.lblCellPhone)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.pnlAddEdit)
        Me.Controls.Add(Me.cboSalutation)
        Me.Controls.Add(Me.grpAddresses)
        Me.Controls.Add(Me.umeNumberOfWICStoresOwned)
        Me.Controls.Add(Me.umeNumberOfNonWICStoresOwned)
        Me.Controls.Add(Me.umeSocialSecurityNumber)
        Me.Controls.Add(Me.umeTelephoneNumber)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtMiddleName)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.lblNumberOfWICStoresOwned)
        Me.Controls.Add(Me.lblNumberOfNonWICStoresOwned)
        Me.Controls.Add(Me.lblSocialSecurityNumber)
        Me.Controls.Add(Me.lblTelephoneNumber)
        Me.Controls.Add(Me.lblMiddleName)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.lblFirstName)
        Me.Controls.Add(Me.lblSalutation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(255, 128, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOwnerInfo"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Owner Information"
        Me.grpAddresses.ResumeLayout(False)
        CType(Me.dgvAddresses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccBirthDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblSocialSecurityNumber As System.Windows.Forms.Label
    Friend WithEvents lblMiddleName As System.Windows.Forms.Label
    Friend WithEvents lblNumberOfNonWICStoresOwned As System.Windows.Forms.Label
    Friend WithEvents lblNumberOfWICStoresOwned As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents lblSalutation As System.Windows.Forms.Label
    Friend WithEvents lblTelephoneNumber As System.Windows.Forms.Label
    Friend WithEvents umeTelephoneNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeSocialSecurityNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeNumberOfNonWICStoresOwned As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeNumberOfWICStoresOwned As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents grpAddresses As System.Windows.Forms.GroupBox
    Friend WithEvents dgvAddresses As System.Windows.Forms.DataGridView
    Friend WithEvents cboSalutation As System.Windows.Forms.ComboBox
    Friend WithEvents colAddressEdit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colAddressCrossRefID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddressType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddressTypeDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddress1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddress2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddressCity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddressState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddressZip As System.Windows.Forms.DataGridViewTextBoxColumn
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
    Friend WithEvents umeCellPhone As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblCellPhone As System.Windows.Forms.Label
    Friend WithEvents umeFax As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtEmail As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents uccBirthDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblBirthDate As System.Windows.Forms.Label
    Friend WithEvents lblVendorID As System.Windows.Forms.Label
    Friend WithEvents lblVendorIdVal As System.Windows.Forms.Label
    Friend WithEvents LblVendorNameVal As System.Windows.Forms.Label
    Friend WithEvents lblvendorName As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
