<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCorporateParent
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
    Friend WithEvents lblFederalIDNumber As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblTelephoneNumber As System.Windows.Forms.Label
    Friend WithEvents umeTelephoneNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeFederalID As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents txtEmailAddress As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents lblEmailAddress As System.Windows.Forms.Label
    Friend WithEvents lblHeadquartersID As System.Windows.Forms.Label
    Friend WithEvents txtHeadquarterId As System.Windows.Forms.TextBox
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
    Friend WithEvents umeFaxNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblFaxNumber As System.Windows.Forms.Label
    Friend WithEvents grpAuthorizedAgent As System.Windows.Forms.GroupBox
    Friend WithEvents btnAddOwner As System.Windows.Forms.Button
    Friend WithEvents dgvOwners As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAddContact As System.Windows.Forms.Button
    Friend WithEvents dgvContacts As System.Windows.Forms.DataGridView
    Friend WithEvents colContactEdit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colContactDelete As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colContactCrossRefID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colContactTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colContactSalutation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colContactFirstName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colContactLastName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colContactTelephone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colContactEmail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOwnerEdit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colOwnerDelete As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colOwnerCrossRefID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOwnerTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOwnerSalutation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOwnerFirstName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOwnerLastName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOwnerDOB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOwnerSSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOwnerPhone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOwnerEmail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOwnerPercentOwned As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOwnerAssociatedDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOwnerDisassociatedDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lblTelephoneNumber = New System.Windows.Forms.Label
        Me.lblFederalIDNumber = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.umeTelephoneNumber = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeFederalID = New WIC.Windows.Common.UltraMaskedEditControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpAuthorizedAgent = New System.Windows.Forms.GroupBox
        Me.btnAddOwner = New System.Windows.Forms.Button
        Me.dgvOwners = New System.Windows.Forms.DataGridView
        Me.txtEmailAddress = New WIC.Windows.Common.MaskableTextBox
        Me.lblEmailAddress = New System.Windows.Forms.Label
        Me.lblHeadquartersID = New System.Windows.Forms.Label
        Me.txtHeadquarterId = New System.Windows.Forms.TextBox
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
        Me.umeFaxNumber = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblFaxNumber = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnAddContact = New System.Windows.Forms.Button
        Me.dgvContacts = New System.Windows.Forms.DataGridView
        Me.colContactEdit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colContactDelete = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colContactCrossRefID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colContactTitle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colContactSalutation = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colContactFirstName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colContactLastName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colContactTelephone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colContactEmail = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOwnerEdit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colOwnerDelete = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colOwnerCrossRefID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOwnerTitle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOwnerSalutation = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOwnerFirstName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOwnerLastName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOwnerDOB = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOwnerSSN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOwnerPhone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOwnerEmail = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOwnerPercentOwned = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOwnerAssociatedDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOwnerDisassociatedDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grpAuthorizedAgent.SuspendLayout()
        CType(Me.dgvOwners, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAddresses.SuspendLayout()
        CType(Me.dgvAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTelephoneNumber
        '
        Me.lblTelephoneNumber.Location = New System.Drawing.Point(119, 37)
        Me.lblTelephoneNumber.Name = "lblTelephoneNumber"
        Me.lblTelephoneNumber.Size = New System.Drawing.Size(104, 18)
        Me.lblTelephoneNumber.TabIndex = 2
        Me.lblTelephoneNumber.Text = "Telephone"
        Me.lblTelephoneNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFederalIDNumber
        '
        Me.lblFederalIDNumber.Location = New System.Drawing.Point(321, 87)
        Me.lblFederalIDNumber.Name = "lblFederalIDNumber"
        Me.lblFederalIDNumber.Size = New System.Drawing.Size(100, 18)
        Me.lblFederalIDNumber.TabIndex = 10
        Me.lblFederalIDNumber.Text = "Federal ID Number"
        Me.lblFederalIDNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtName
        '
        Me.txtName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtName.Location = New System.Drawing.Point(227, 10)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(360, 20)
        Me.txtName.TabIndex = 1
        Me.txtName.Tag = "Name"
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(119, 12)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(104, 18)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(648, 498)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(567, 498)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 16
        Me.btnOK.Text = "OK"
        '
        'umeTelephoneNumber
        '
        Me.umeTelephoneNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.umeTelephoneNumber.InputMask = "999-999-9999"
        Me.umeTelephoneNumber.Location = New System.Drawing.Point(227, 35)
        Me.umeTelephoneNumber.Name = "umeTelephoneNumber"
        Me.umeTelephoneNumber.Size = New System.Drawing.Size(84, 20)
        Me.umeTelephoneNumber.TabIndex = 3
        Me.umeTelephoneNumber.Tag = "TelephoneNumber"
        Me.umeTelephoneNumber.Text = "--"
        '
        'umeFederalID
        '
        Me.umeFederalID.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.umeFederalID.InputMask = "99-9999999"
        Me.umeFederalID.Location = New System.Drawing.Point(427, 85)
        Me.umeFederalID.Name = "umeFederalID"
        Me.umeFederalID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeFederalID.Size = New System.Drawing.Size(68, 20)
        Me.umeFederalID.TabIndex = 11
        Me.umeFederalID.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeFederalID.Tag = "Federal ID"
        Me.umeFederalID.Text = "-"
        '
        'grpAuthorizedAgent
        '
        Me.grpAuthorizedAgent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAuthorizedAgent.BackColor = System.Drawing.Color.Transparent
        Me.grpAuthorizedAgent.Controls.Add(Me.btnAddOwner)
        Me.grpAuthorizedAgent.Controls.Add(Me.dgvOwners)
        Me.grpAuthorizedAgent.Location = New System.Drawing.Point(11, 361)
        Me.grpAuthorizedAgent.Name = "grpAuthorizedAgent"
        Me.grpAuthorizedAgent.Size = New System.Drawing.Size(710, 130)
        Me.grpAuthorizedAgent.TabIndex = 14
        Me.grpAuthorizedAgent.TabStop = False
        Me.grpAuthorizedAgent.Text = "Corporate Owners"
        '
        'btnAddOwner
        '
        Me.btnAddOwner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddOwner.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddOwner.Location = New System.Drawing.Point(619, 101)
        Me.btnAddOwner.Name = "btnAddOwner"
        Me.btnAddOwner.Size = New System.Drawing.Size(75, 23)
        Me.btnAddOwner.TabIndex = 1
        Me.btnAddOwner.Text = "Add"
        Me.btnAddOwner.UseVisualStyleBackColor = True
        '
        'dgvOwners
        '
        Me.dgvOwners.AllowUserToAddRows = False
        Me.dgvOwners.AllowUserToDeleteRows = False
        Me.dgvOwners.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvOwners.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvOwners.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOwners.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colOwnerEdit, Me.colOwnerDelete, Me.colOwnerCrossRefID, Me.colOwnerTitle, Me.colOwnerSalutation, Me.colOwnerFirstName, Me.colOwnerLastName, Me.colOwnerDOB, Me.colOwnerSSN, Me.colOwnerPhone, Me.colOwnerEmail, Me.colOwnerPercentOwned, Me.colOwnerAssociatedDate, Me.colOwnerDisassociatedDate})
        Me.dgvOwners.Location = New System.Drawing.Point(16, 16)
        Me.dgvOwners.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvOwners.MultiSelect = False
        Me.dgvOwners.Name = "dgvOwners"
        Me.dgvOwners.ReadOnly = True
        Me.dgvOwners.RowHeadersVisible = False
        Me.dgvOwners.RowTemplate.Height = 20
        Me.dgvOwners.Size = New System.Drawing.Size(678, 81)
        Me.dgvOwners.StandardTab = True
        Me.dgvOwners.TabIndex = 0
        '
        'txtEmailAddress
        '
        Me.txtEmailAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmailAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmailAddress.Location = New System.Drawing.Point(227, 60)
        Me.txtEmailAddress.MaxLength = 100
        Me.txtEmailAddress.Name = "txtEmailAddress"
        Me.txtEmailAddress.Pattern = Nothing
        Me.txtEmailAddress.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtEmailAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmailAddress.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtEmailAddress.Size = New System.Drawing.Size(360, 20)
        Me.txtEmailAddress.TabIndex = 7
        Me.txtEmailAddress.Tag = "EmailAddress"
        Me.txtEmailAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblEmailAddress
        '
        Me.lblEmailAddress.Location = New System.Drawing.Point(119, 62)
        Me.lblEmailAddress.Name = "lblEmailAddress"
        Me.lblEmailAddress.Size = New System.Drawing.Size(104, 18)
        Me.lblEmailAddress.TabIndex = 6
        Me.lblEmailAddress.Text = "E-mail"
        Me.lblEmailAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHeadquartersID
        '
        Me.lblHeadquartersID.Location = New System.Drawing.Point(119, 87)
        Me.lblHeadquartersID.Name = "LblHeadquartersID"
        Me.lblHeadquartersID.Size = New System.Drawing.Size(104, 18)
        Me.lblHeadquartersID.TabIndex = 8
        Me.lblHeadquartersID.Text = "Headquarters ID"
        Me.lblHeadquartersID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHeadquarterId
        '
        Me.txtHeadquarterId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHeadquarterId.Location = New System.Drawing.Point(227, 85)
        Me.txtHeadquarterId.MaxLength = 9
        Me.txtHeadquarterId.Name = "txtHeadquarterId"
        Me.txtHeadquarterId.Size = New System.Drawing.Size(84, 20)
        Me.txtHeadquarterId.TabIndex = 9
        Me.txtHeadquarterId.Tag = "HeadquarterID"
        '
        'grpAddresses
        '
        Me.grpAddresses.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAddresses.BackColor = System.Drawing.Color.Transparent
        Me.grpAddresses.Controls.Add(Me.dgvAddresses)
        Me.grpAddresses.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpAddresses.Location = New System.Drawing.Point(11, 253)
        Me.grpAddresses.Name = "grpAddresses"
        Me.grpAddresses.Size = New System.Drawing.Size(710, 102)
        Me.grpAddresses.TabIndex = 13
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
        Me.dgvAddresses.Location = New System.Drawing.Point(16, 16)
        Me.dgvAddresses.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvAddresses.MultiSelect = False
        Me.dgvAddresses.Name = "dgvAddresses"
        Me.dgvAddresses.ReadOnly = True
        Me.dgvAddresses.RowHeadersVisible = False
        Me.dgvAddresses.RowTemplate.Height = 20
        Me.dgvAddresses.Size = New System.Drawing.Size(678, 75)
        Me.dgvAddresses.StandardTab = True
        Me.dgvAddresses.TabIndex = 0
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
        'umeFaxNumber
        '
        Me.umeFaxNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.umeFaxNumber.InputMask = "999-999-9999"
        Me.umeFaxNumber.Location = New System.Drawing.Point(427, 35)
        Me.umeFaxNumber.Name = "umeFaxNumber"
        Me.umeFaxNumber.Size = New System.Drawing.Size(84, 20)
        Me.umeFaxNumber.TabIndex = 5
        Me.umeFaxNumber.Tag = "FaxNumber"
        Me.umeFaxNumber.Text = "--"
        '
        'lblFaxNumber
        '
        Me.lblFaxNumber.Location = New System.Drawing.Point(388, 37)
        Me.lblFaxNumber.Name = "lblFaxNumber"
        Me.lblFaxNumber.Size = New System.Drawing.Size(33, 18)
        Me.lblFaxNumber.TabIndex = 4
        Me.lblFaxNumber.Text = "Fax"
        Me.lblFaxNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btnAddContact)
        Me.GroupBox1.Controls.Add(Me.dgvContacts)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 111)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(710, 138)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Corporate Contacts"
        '
        'btnAddContact
        '
        Me.btnAddContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddContact.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddContact.Location = New System.Drawing.Point(619, 109)
        Me.btnAddContact.Name = "btnAddContact"
        Me.btnAddContact.Size = New System.Drawing.Size(75, 23)
        Me.btnAddContact.TabIndex = 1
        Me.btnAddContact.Text = "Add"
        Me.btnAddContact.UseVisualStyleBackColor = True
        '
        'dgvContacts
        '
        Me.dgvContacts.AllowUserToAddRows = False
        Me.dgvContacts.AllowUserToDeleteRows = False
        Me.dgvContacts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvContacts.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvContacts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvContacts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colContactEdit, Me.colContactDelete, Me.colContactCrossRefID, Me.colContactTitle, Me.colContactSalutation, Me.colContactFirstName, Me.colContactLastName, Me.colContactTelephone, Me.colContactEmail})
        Me.dgvContacts.Location = New System.Drawing.Point(16, 16)
        Me.dgvContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvContacts.MultiSelect = False
        Me.dgvContacts.Name = "dgvContacts"
        Me.dgvContacts.ReadOnly = True
        Me.dgvContacts.RowHeadersVisible = False
        Me.dgvContacts.RowTemplate.Height = 20
        Me.dgvContacts.Size = New System.Drawing.Size(678, 89)
        Me.dgvContacts.StandardTab = True
        Me.dgvContacts.TabIndex = 0
        '
        'colContactEdit
        '
        Me.colContactEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.colContactEdit.HeaderText = ""
        Me.colContactEdit.Name = "colContactEdit"
        Me.colContactEdit.ReadOnly = True
        Me.colContactEdit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colContactEdit.Text = "Edit"
        Me.colContactEdit.UseColumnTextForButtonValue = True
        Me.colContactEdit.Width = 50
        '
        'colContactDelete
        '
        Me.colContactDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.colContactDelete.HeaderText = ""
        Me.colContactDelete.Name = "colContactDelete"
        Me.colContactDelete.ReadOnly = True
        Me.colContactDelete.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colContactDelete.Text = "Delete"
        Me.colContactDelete.UseColumnTextForButtonValue = True
        Me.colContactDelete.Width = 50
        '
        'colContactCrossRefID
        '
        Me.colContactCrossRefID.HeaderText = "CrossRefID"
        Me.colContactCrossRefID.Name = "colContactCrossRefID"
        Me.colContactCrossRefID.ReadOnly = True
        Me.colContactCrossRefID.Visible = False
        '
        'colContactTitle
        '
        Me.colContactTitle.HeaderText = "Title"
        Me.colContactTitle.Name = "colContactTitle"
        Me.colContactTitle.ReadOnly = True
        '
        'colContactSalutation
        '
        Me.colContactSalutation.HeaderText = "Salutation"
        Me.colContactSalutation.Name = "colContactSalutation"
        Me.colContactSalutation.ReadOnly = True
        Me.colContactSalutation.Width = 60
        '
        'colContactFirstName
        '
        Me.colContactFirstName.HeaderText = "First Name"
        Me.colContactFirstName.Name = "colContactFirstName"
        Me.colContactFirstName.ReadOnly = True
        Me.colContactFirstName.Width = 160
        '
        'colContactLastName
        '
        Me.colContactLastName.HeaderText = "Last Name"
        Me.colContactLastName.Name = "colContactLastName"
        Me.colContactLastName.ReadOnly = True
        Me.colContactLastName.Width = 160
        '
        'colContactTelephone
        '
        Me.colContactTelephone.HeaderText = "Telephone"
        Me.colContactTelephone.Name = "colContactTelephone"
        Me.colContactTelephone.ReadOnly = True
        '
        'colContactEmail
        '
        Me.colContactEmail.HeaderText = "E-mail"
        Me.colContactEmail.Name = "colContactEmail"
        Me.colContactEmail.ReadOnly = True
        '
        'colOwnerEdit
        '
        Me.colOwnerEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.colOwnerEdit.HeaderText = ""
        Me.colOwnerEdit.Name = "colOwnerEdit"
        Me.colOwnerEdit.ReadOnly = True
        Me.colOwnerEdit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colOwnerEdit.Text = "Edit"
        Me.colOwnerEdit.UseColumnTextForButtonValue = True
        Me.colOwnerEdit.Width = 50
        '
        'colOwnerDelete
        '
        Me.colOwnerDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.colOwnerDelete.HeaderText = ""
        Me.colOwnerDelete.Name = "colOwnerDelete"
        Me.colOwnerDelete.ReadOnly = True
        Me.colOwnerDelete.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colOwnerDelete.Text = "Delete"
        Me.colOwnerDelete.UseColumnTextForButtonValue = True
        Me.colOwnerDelete.Width = 50
        '
        'colOwnerCrossRefID
        '
        Me.colOwnerCrossRefID.HeaderText = "CrossRefID"
        Me.colOwnerCrossRefID.Name = "colOwnerCrossRefID"
        Me.colOwnerCrossRefID.ReadOnly = True
        Me.colOwnerCrossRefID.Visible = False
        '
        'colOwnerTitle
        '
        Me.colOwnerTitle.HeaderText = "Title"
        Me.colOwnerTitle.Name = "colOwnerTitle"
        Me.colOwnerTitle.ReadOnly = True
        '
        'colOwnerSalutation
        '
        Me.colOwnerSalutation.HeaderText = "Salutation"
        Me.colOwnerSalutation.Name = "colOwnerSalutation"
        Me.colOwnerSalutation.ReadOnly = True
        Me.colOwnerSalutation.Width = 60
        '
        'colOwnerFirstName
        '
        Me.colOwnerFirstName.HeaderText = "First Name"
        Me.colOwnerFirstName.Name = "colOwnerFirstName"
        Me.colOwnerFirstName.ReadOnly = True
        '
        'colOwnerLastName
        '
        Me.colOwnerLastName.HeaderText = "Last Name"
        Me.colOwnerLastName.Name = "colOwnerLastName"
        Me.colOwnerLastName.ReadOnly = True
        '
        'colOwnerDOB
        '
        DataGridViewCellStyle1.Format = "d"
        Me.colOwnerDOB.DefaultCellStyle = DataGridViewCellStyle1
        Me.colOwnerDOB.HeaderText = "DOB"
        Me.colOwnerDOB.Name = "colOwnerDOB"
        Me.colOwnerDOB.ReadOnly = True
        Me.colOwnerDOB.Width = 75
        '
        'colOwnerSSN
        '
        DataGridViewCellStyle2.Format = "###-##-####"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colOwnerSSN.DefaultCellStyle = DataGridViewCellStyle2
        Me.colOwnerSSN.HeaderText = "SSN"
        Me.colOwnerSSN.Name = "colOwnerSSN"
        Me.colOwnerSSN.ReadOnly = True
        Me.colOwnerSSN.Width = 75
        '
        'colOwnerPhone
        '
        DataGridViewCellStyle3.Format = "(###)###-####"
        Me.colOwnerPhone.DefaultCellStyle = DataGridViewCellStyle3
        Me.colOwnerPhone.HeaderText = "Telephone"
        Me.colOwnerPhone.Name = "colOwnerPhone"
        Me.colOwnerPhone.ReadOnly = True
        '
        'colOwnerEmail
        '
        Me.colOwnerEmail.HeaderText = "E-mail"
        Me.colOwnerEmail.Name = "colOwnerEmail"
        Me.colOwnerEmail.ReadOnly = True
        '
        'colOwnerPercentOwned
        '
        DataGridViewCellStyle4.Format = "###.##'%';-###.##'%';0%"
        Me.colOwnerPercentOwned.DefaultCellStyle = DataGridViewCellStyle4
        Me.colOwnerPercentOwned.HeaderText = "% Owned"
        Me.colOwnerPercentOwned.Name = "colOwnerPercentOwned"
        Me.colOwnerPercentOwned.ReadOnly = True
        '
        'colOwnerAssociatedDate
        '
        DataGridViewCellStyle5.Format = "d"
        Me.colOwnerAssociatedDate.DefaultCellStyle = DataGridViewCellStyle5
        Me.colOwnerAssociatedDate.HeaderText = "Date Associated"
        Me.colOwnerAssociatedDate.Name = "colOwnerAssociatedDate"
        Me.colOwnerAssociatedDate.ReadOnly = True
        Me.colOwnerAssociatedDate.Width = 125
        '
        'colOwnerDisassociatedDate
        '
        DataGridViewCellStyle6.Format = "d"
        Me.colOwnerDisassociatedDate.DefaultCellStyle = DataGridViewCellStyle6
        Me.colOwnerDisassociatedDate.HeaderText = "Date Disassociated"
        Me.colOwnerDisassociatedDate.Name = "colOwnerDisassociatedDate"
        Me.colOwnerDisassociatedDate.ReadOnly = True
        Me.colOwnerDisassociatedDate.Width = 125
        '
        'frmCorporateParent
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(731, 529)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpAuthorizedAgent)
        Me.Controls.Add(Me.umeFaxNumber)
        Me.Controls.Add(Me.lblFaxNumber)
        Me.Controls.Add(Me.grpAddresses)
        Me.Controls.Add(Me.txtHeadquarterId)
        Me.Controls.Add(Me.lblHeadquartersID)
        Me.Controls.Add(Me.txtEmailAddress)
        Me.Controls.Add(Me.lblEmailAddress)
        Me.Controls.Add(Me.umeFederalID)
        Me.Controls.Add(Me.umeTelephoneNumber)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblFederalIDNumber)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblTelephoneNumber)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Corporate_Parent_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCorporateParent"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Corporate Parent"
        Me.grpAuthorizedAgent.ResumeLayout(False)
        CType(Me.dgvOwners, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAddresses.ResumeLayout(False)
        CType(Me.dgvAddresses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvContacts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
