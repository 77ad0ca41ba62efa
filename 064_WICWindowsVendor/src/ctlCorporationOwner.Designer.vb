<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlCorporationOwner
    Inherits WIC.Windows.Vendor.AppWizUserControlBase

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents grpVendorAddress As WIC.Windows.Common.GroupBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents umeZip As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lblVendorAddress As System.Windows.Forms.Label
    Friend WithEvents umeTelephoneNo As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblTelephoneNo As System.Windows.Forms.Label
    Friend WithEvents lblFederalID As System.Windows.Forms.Label
    Friend WithEvents txtNameOfCorporation As System.Windows.Forms.TextBox
    Friend WithEvents lblNameOfCorporation As System.Windows.Forms.Label
    Friend WithEvents grpCorporateParent As WIC.Windows.Common.GroupBox
    Friend WithEvents cboCorporateParent As System.Windows.Forms.ComboBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents umeFederalID As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpVendorAddress = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lblState = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.umeZip = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblZip = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.lblVendorAddress = New System.Windows.Forms.Label
        Me.txtState = New System.Windows.Forms.TextBox
        Me.umeTelephoneNo = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblTelephoneNo = New System.Windows.Forms.Label
        Me.txtNameOfCorporation = New System.Windows.Forms.TextBox
        Me.lblNameOfCorporation = New System.Windows.Forms.Label
        Me.lblFederalID = New System.Windows.Forms.Label
        Me.grpCorporateParent = New WIC.Windows.Common.GroupBox(Me.components)
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.cboCorporateParent = New System.Windows.Forms.ComboBox
        Me.umeFederalID = New WIC.Windows.Common.UltraMaskedEditControl
        Me.grpVendorAddress.SuspendLayout()
        Me.grpCorporateParent.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpVendorAddress
        '
        Me.grpVendorAddress.Controls.Add(Me.lblState)
        Me.grpVendorAddress.Controls.Add(Me.txtCity)
        Me.grpVendorAddress.Controls.Add(Me.umeZip)
        Me.grpVendorAddress.Controls.Add(Me.lblZip)
        Me.grpVendorAddress.Controls.Add(Me.lblCity)
        Me.grpVendorAddress.Controls.Add(Me.txtAddress2)
        Me.grpVendorAddress.Controls.Add(Me.txtAddress1)
        Me.grpVendorAddress.Controls.Add(Me.lblVendorAddress)
        Me.grpVendorAddress.Controls.Add(Me.txtState)
        Me.grpVendorAddress.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpVendorAddress.Location = New System.Drawing.Point(16, 51)
        Me.grpVendorAddress.Name = "grpVendorAddress"
        Me.grpVendorAddress.Size = New System.Drawing.Size(704, 72)
        Me.grpVendorAddress.TabIndex = 3
        Me.grpVendorAddress.TabStop = False
        Me.grpVendorAddress.Text = "Address"
        '
        'lblState
        '
        Me.lblState.Location = New System.Drawing.Point(329, 40)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(31, 23)
        Me.lblState.TabIndex = 10
        Me.lblState.Text = "State"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCity
        '
        Me.txtCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCity.Location = New System.Drawing.Point(64, 40)
        Me.txtCity.MaxLength = 30
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(248, 20)
        Me.txtCity.TabIndex = 6
        Me.txtCity.Tag = "City"
        Me.txtCity.Text = ""
        '
        'umeZip
        '
        Me.umeZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeZip.InputMask = "#####-9999"
        Me.umeZip.Location = New System.Drawing.Point(463, 40)
        Me.umeZip.Name = "umeZip"
        Me.umeZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeZip.Size = New System.Drawing.Size(96, 20)
        Me.umeZip.TabIndex = 8
        Me.umeZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.umeZip.Tag = "Zip"
        Me.umeZip.Text = "-"
        '
        'lblZip
        '
        Me.lblZip.Location = New System.Drawing.Point(431, 40)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(24, 23)
        Me.lblZip.TabIndex = 12
        Me.lblZip.Text = "ZIP"
        Me.lblZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(32, 40)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(24, 23)
        Me.lblCity.TabIndex = 8
        Me.lblCity.Text = "City"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddress2
        '
        Me.txtAddress2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddress2.Location = New System.Drawing.Point(384, 16)
        Me.txtAddress2.MaxLength = 50
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(312, 20)
        Me.txtAddress2.TabIndex = 5
        Me.txtAddress2.Tag = "Address2"
        Me.txtAddress2.Text = ""
        '
        'txtAddress1
        '
        Me.txtAddress1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddress1.Location = New System.Drawing.Point(64, 16)
        Me.txtAddress1.MaxLength = 50
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(312, 20)
        Me.txtAddress1.TabIndex = 4
        Me.txtAddress1.Tag = "Address1"
        Me.txtAddress1.Text = ""
        '
        'lblVendorAddress
        '
        Me.lblVendorAddress.Location = New System.Drawing.Point(8, 17)
        Me.lblVendorAddress.Name = "lblVendorAddress"
        Me.lblVendorAddress.Size = New System.Drawing.Size(48, 23)
        Me.lblVendorAddress.TabIndex = 5
        Me.lblVendorAddress.Text = "Address"
        Me.lblVendorAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtState
        '
        Me.txtState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtState.Location = New System.Drawing.Point(372, 41)
        Me.txtState.MaxLength = 30
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(40, 20)
        Me.txtState.TabIndex = 7
        Me.txtState.Tag = "City"
        Me.txtState.Text = ""
        '
        'umeTelephoneNo
        '
        Me.umeTelephoneNo.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeTelephoneNo.InputMask = "999-999-9999"
        Me.umeTelephoneNo.Location = New System.Drawing.Point(128, 133)
        Me.umeTelephoneNo.Name = "umeTelephoneNo"
        Me.umeTelephoneNo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTelephoneNo.Size = New System.Drawing.Size(136, 20)
        Me.umeTelephoneNo.TabIndex = 9
        Me.umeTelephoneNo.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.umeTelephoneNo.Tag = "TelephoneNo"
        Me.umeTelephoneNo.Text = "--"
        '
        'lblTelephoneNo
        '
        Me.lblTelephoneNo.Location = New System.Drawing.Point(16, 133)
        Me.lblTelephoneNo.Name = "lblTelephoneNo"
        Me.lblTelephoneNo.Size = New System.Drawing.Size(104, 23)
        Me.lblTelephoneNo.TabIndex = 14
        Me.lblTelephoneNo.Text = "Telephone"
        Me.lblTelephoneNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNameOfCorporation
        '
        Me.txtNameOfCorporation.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNameOfCorporation.Location = New System.Drawing.Point(130, 22)
        Me.txtNameOfCorporation.MaxLength = 50
        Me.txtNameOfCorporation.Name = "txtNameOfCorporation"
        Me.txtNameOfCorporation.Size = New System.Drawing.Size(318, 20)
        Me.txtNameOfCorporation.TabIndex = 1
        Me.txtNameOfCorporation.Tag = "NameOfCorporation"
        Me.txtNameOfCorporation.Text = ""
        '
        'lblNameOfCorporation
        '
        Me.lblNameOfCorporation.Location = New System.Drawing.Point(13, 19)
        Me.lblNameOfCorporation.Name = "lblNameOfCorporation"
        Me.lblNameOfCorporation.Size = New System.Drawing.Size(112, 23)
        Me.lblNameOfCorporation.TabIndex = 0
        Me.lblNameOfCorporation.Text = "Name of Corporation"
        Me.lblNameOfCorporation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFederalID
        '
        Me.lblFederalID.Location = New System.Drawing.Point(462, 21)
        Me.lblFederalID.Name = "lblFederalID"
        Me.lblFederalID.Size = New System.Drawing.Size(104, 23)
        Me.lblFederalID.TabIndex = 2
        Me.lblFederalID.Text = "Federal ID Number"
        Me.lblFederalID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpCorporateParent
        '
        Me.grpCorporateParent.Controls.Add(Me.btnEdit)
        Me.grpCorporateParent.Controls.Add(Me.btnAdd)
        Me.grpCorporateParent.Controls.Add(Me.cboCorporateParent)
        Me.grpCorporateParent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCorporateParent.Location = New System.Drawing.Point(16, 165)
        Me.grpCorporateParent.Name = "grpCorporateParent"
        Me.grpCorporateParent.Size = New System.Drawing.Size(584, 56)
        Me.grpCorporateParent.TabIndex = 10
        Me.grpCorporateParent.TabStop = False
        Me.grpCorporateParent.Text = "Corporate Parent"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(496, 24)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(72, 24)
        Me.btnEdit.TabIndex = 13
        Me.btnEdit.Text = "&Edit..."
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(416, 24)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(72, 24)
        Me.btnAdd.TabIndex = 12
        Me.btnAdd.Text = "&Add..."
        '
        'cboCorporateParent
        '
        Me.cboCorporateParent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCorporateParent.Location = New System.Drawing.Point(16, 24)
        Me.cboCorporateParent.Name = "cboCorporateParent"
        Me.cboCorporateParent.Size = New System.Drawing.Size(392, 21)
        Me.cboCorporateParent.TabIndex = 11
        Me.cboCorporateParent.Tag = "CorporateParent"
        '
        'umeFederalID
        '
        Me.umeFederalID.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeFederalID.InputMask = "99-9999999"
        Me.umeFederalID.Location = New System.Drawing.Point(571, 22)
        Me.umeFederalID.Name = "umeFederalID"
        Me.umeFederalID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeFederalID.Size = New System.Drawing.Size(141, 20)
        Me.umeFederalID.TabIndex = 2
        Me.umeFederalID.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.umeFederalID.Tag = "Zip"
        Me.umeFederalID.Text = "-"
        '
        'ctlCorporationOwner
        '
        Me.Controls.Add(Me.grpVendorAddress)
        Me.Controls.Add(Me.umeTelephoneNo)
        Me.Controls.Add(Me.lblTelephoneNo)
        Me.Controls.Add(Me.txtNameOfCorporation)
        Me.Controls.Add(Me.lblNameOfCorporation)
        Me.Controls.Add(Me.lblFederalID)
        Me.Controls.Add(Me.grpCorporateParent)
        Me.Controls.Add(Me.umeFederalID)
        Me.Name = "ctlCorporationOwner"
        Me.Size = New System.Drawing.Size(736, 240)
        Me.grpVendorAddress.ResumeLayout(False)
        Me.grpCorporateParent.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
