Partial Class frmClinic
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboDefaultLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents cboDefaultCounty As System.Windows.Forms.ComboBox
    Friend WithEvents lblDefaultLanguage As System.Windows.Forms.Label
    Friend WithEvents lblDefaultCounty As System.Windows.Forms.Label
    Friend WithEvents cboEducationFrequency As System.Windows.Forms.ComboBox
    Friend WithEvents cboIssuanceFrequency As System.Windows.Forms.ComboBox
    Friend WithEvents lblEducationFrequency As System.Windows.Forms.Label
    Friend WithEvents lblIssuanceFrequency As System.Windows.Forms.Label
    Friend WithEvents cboEducationMethod As System.Windows.Forms.ComboBox
    Friend WithEvents lblEducationMethod As System.Windows.Forms.Label
    Friend WithEvents lblAreaCode As System.Windows.Forms.Label
    Friend WithEvents grpClinicDefaults As System.Windows.Forms.GroupBox
    Friend WithEvents lblClinicID As System.Windows.Forms.Label
    Friend WithEvents lblServiceSiteZip As System.Windows.Forms.Label
    Friend WithEvents lblServiceSiteCity As System.Windows.Forms.Label
    Friend WithEvents lblServiceSiteAddress As System.Windows.Forms.Label
    Friend WithEvents lblServiceSiteName As System.Windows.Forms.Label
    Friend WithEvents lblServiceSiteCityValue As System.Windows.Forms.Label
    Friend WithEvents lblServiceSiteZipValue As System.Windows.Forms.Label
    Friend WithEvents lblServiceSiteAddressValue As System.Windows.Forms.Label
    Friend WithEvents lblServiceSiteIdValue As System.Windows.Forms.Label
    Friend WithEvents lblServiceSiteNameValue As System.Windows.Forms.Label
    Friend WithEvents umeAreaCode As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpClinicDefaults = New System.Windows.Forms.GroupBox
        Me.umeAreaCode = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblAreaCode = New System.Windows.Forms.Label
        Me.cboEducationMethod = New System.Windows.Forms.ComboBox
        Me.lblEducationMethod = New System.Windows.Forms.Label
        Me.cboEducationFrequency = New System.Windows.Forms.ComboBox
        Me.cboIssuanceFrequency = New System.Windows.Forms.ComboBox
        Me.lblEducationFrequency = New System.Windows.Forms.Label
        Me.lblIssuanceFrequency = New System.Windows.Forms.Label
        Me.cboDefaultLanguage = New System.Windows.Forms.ComboBox
        Me.cboDefaultCounty = New System.Windows.Forms.ComboBox
        Me.lblDefaultLanguage = New System.Windows.Forms.Label
        Me.lblDefaultCounty = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblClinicID = New System.Windows.Forms.Label
        Me.lblServiceSiteZip = New System.Windows.Forms.Label
        Me.lblServiceSiteCity = New System.Windows.Forms.Label
        Me.lblServiceSiteAddress = New System.Windows.Forms.Label
        Me.lblServiceSiteName = New System.Windows.Forms.Label
        Me.lblServiceSiteCityValue = New System.Windows.Forms.Label
        Me.lblServiceSiteZipValue = New System.Windows.Forms.Label
        Me.lblServiceSiteAddressValue = New System.Windows.Forms.Label
        Me.lblServiceSiteIdValue = New System.Windows.Forms.Label
        Me.lblServiceSiteNameValue = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpClinicDefaults.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpClinicDefaults
        '
        Me.grpClinicDefaults.Controls.Add(Me.umeAreaCode)
        Me.grpClinicDefaults.Controls.Add(Me.lblAreaCode)
        Me.grpClinicDefaults.Controls.Add(Me.cboEducationMethod)
        Me.grpClinicDefaults.Controls.Add(Me.lblEducationMethod)
        Me.grpClinicDefaults.Controls.Add(Me.cboEducationFrequency)
        Me.grpClinicDefaults.Controls.Add(Me.cboIssuanceFrequency)
        Me.grpClinicDefaults.Controls.Add(Me.lblEducationFrequency)
        Me.grpClinicDefaults.Controls.Add(Me.lblIssuanceFrequency)
        Me.grpClinicDefaults.Controls.Add(Me.cboDefaultLanguage)
        Me.grpClinicDefaults.Controls.Add(Me.cboDefaultCounty)
        Me.grpClinicDefaults.Controls.Add(Me.lblDefaultLanguage)
        Me.grpClinicDefaults.Controls.Add(Me.lblDefaultCounty)
        Me.grpClinicDefaults.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpClinicDefaults.Location = New System.Drawing.Point(264, 12)
        Me.grpClinicDefaults.Name = "grpClinicDefaults"
        Me.grpClinicDefaults.Size = New System.Drawing.Size(296, 236)
        Me.grpClinicDefaults.TabIndex = 0
        Me.grpClinicDefaults.TabStop = False
        Me.grpClinicDefaults.Text = "Clinic Defaults"
        '
        'umeAreaCode
        '
        Me.umeAreaCode.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeAreaCode.InputMask = "999"
        Me.umeAreaCode.Location = New System.Drawing.Point(164, 152)
        Me.umeAreaCode.Name = "umeAreaCode"
        Me.umeAreaCode.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeAreaCode.Size = New System.Drawing.Size(44, 20)
        Me.umeAreaCode.TabIndex = 6
        Me.umeAreaCode.Tag = "Area Code"
        '
        'lblAreaCode
        '
        Me.lblAreaCode.Location = New System.Drawing.Point(16, 152)
        Me.lblAreaCode.Name = "lblAreaCode"
        Me.lblAreaCode.Size = New System.Drawing.Size(144, 23)
        Me.lblAreaCode.TabIndex = 0
        Me.lblAreaCode.Text = "Area Code"
        Me.lblAreaCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboEducationMethod
        '
        Me.cboEducationMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEducationMethod.Items.AddRange(New Object() {"English", "Chinese"})
        Me.cboEducationMethod.Location = New System.Drawing.Point(164, 128)
        Me.cboEducationMethod.Name = "cboEducationMethod"
        Me.cboEducationMethod.Size = New System.Drawing.Size(121, 21)
        Me.cboEducationMethod.TabIndex = 5
        '
        'lblEducationMethod
        '
        Me.lblEducationMethod.Location = New System.Drawing.Point(16, 128)
        Me.lblEducationMethod.Name = "lblEducationMethod"
        Me.lblEducationMethod.Size = New System.Drawing.Size(144, 23)
        Me.lblEducationMethod.TabIndex = 0
        Me.lblEducationMethod.Text = "Education Method"
        Me.lblEducationMethod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboEducationFrequency
        '
        Me.cboEducationFrequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEducationFrequency.Items.AddRange(New Object() {"English", "Chinese"})
        Me.cboEducationFrequency.Location = New System.Drawing.Point(164, 104)
        Me.cboEducationFrequency.Name = "cboEducationFrequency"
        Me.cboEducationFrequency.Size = New System.Drawing.Size(121, 21)
        Me.cboEducationFrequency.TabIndex = 4
        '
        'cboIssuanceFrequency
        '
        Me.cboIssuanceFrequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIssuanceFrequency.Items.AddRange(New Object() {"English", "Chinese"})
        Me.cboIssuanceFrequency.Location = New System.Drawing.Point(164, 76)
        Me.cboIssuanceFrequency.Name = "cboIssuanceFrequency"
        Me.cboIssuanceFrequency.Size = New System.Drawing.Size(121, 21)
        Me.cboIssuanceFrequency.TabIndex = 3
        Me.cboIssuanceFrequency.Tag = "Issuance Frequency"
        '
        'lblEducationFrequency
        '
        Me.lblEducationFrequency.Location = New System.Drawing.Point(16, 104)
        Me.lblEducationFrequency.Name = "lblEducationFrequency"
        Me.lblEducationFrequency.Size = New System.Drawing.Size(144, 23)
        Me.lblEducationFrequency.TabIndex = 0
        Me.lblEducationFrequency.Text = "Education Frequency"
        Me.lblEducationFrequency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIssuanceFrequency
        '
        Me.lblIssuanceFrequency.Location = New System.Drawing.Point(16, 76)
        Me.lblIssuanceFrequency.Name = "lblIssuanceFrequency"
        Me.lblIssuanceFrequency.Size = New System.Drawing.Size(144, 23)
        Me.lblIssuanceFrequency.TabIndex = 0
        Me.lblIssuanceFrequency.Text = "Issuance Frequency"
        Me.lblIssuanceFrequency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDefaultLanguage
        '
        Me.cboDefaultLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDefaultLanguage.Items.AddRange(New Object() {"English", "Chinese"})
        Me.cboDefaultLanguage.Location = New System.Drawing.Point(164, 52)
        Me.cboDefaultLanguage.Name = "cboDefaultLanguage"
        Me.cboDefaultLanguage.Size = New System.Drawing.Size(121, 21)
        Me.cboDefaultLanguage.TabIndex = 2
        '
        'cboDefaultCounty
        '
        Me.cboDefaultCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDefaultCounty.Items.AddRange(New Object() {"English", "Chinese"})
        Me.cboDefaultCounty.Location = New System.Drawing.Point(164, 28)
        Me.cboDefaultCounty.Name = "cboDefaultCounty"
        Me.cboDefaultCounty.Size = New System.Drawing.Size(121, 21)
        Me.cboDefaultCounty.TabIndex = 1
        Me.cboDefaultCounty.Tag = "Default County"
        '
        'lblDefaultLanguage
        '
        Me.lblDefaultLanguage.Location = New System.Drawing.Point(16, 52)
        Me.lblDefaultLanguage.Name = "lblDefaultLanguage"
        Me.lblDefaultLanguage.Size = New System.Drawing.Size(144, 23)
        Me.lblDefaultLanguage.TabIndex = 0
        Me.lblDefaultLanguage.Text = "Default Language"
        Me.lblDefaultLanguage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDefaultCounty
        '
        Me.lblDefaultCounty.Location = New System.Drawing.Point(16, 28)
        Me.lblDefaultCounty.Name = "lblDefaultCounty"
        Me.lblDefaultCounty.Size = New System.Drawing.Size(144, 23)
        Me.lblDefaultCounty.TabIndex = 0
        Me.lblDefaultCounty.Text = "Default County"
        Me.lblDefaultCounty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(400, 268)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(484, 268)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'lblClinicID
        '
        Me.lblClinicID.BackColor = System.Drawing.SystemColors.Control
        Me.lblClinicID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblClinicID.Location = New System.Drawing.Point(14, 16)
        Me.lblClinicID.Name = "lblClinicID"
        Me.lblClinicID.Size = New System.Drawing.Size(56, 23)
        Me.lblClinicID.TabIndex = 16
        Me.lblClinicID.Text = "Clinic ID"
        Me.lblClinicID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblServiceSiteZip
        '
        Me.lblServiceSiteZip.BackColor = System.Drawing.SystemColors.Control
        Me.lblServiceSiteZip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServiceSiteZip.Location = New System.Drawing.Point(11, 128)
        Me.lblServiceSiteZip.Name = "lblServiceSiteZip"
        Me.lblServiceSiteZip.Size = New System.Drawing.Size(56, 23)
        Me.lblServiceSiteZip.TabIndex = 15
        Me.lblServiceSiteZip.Text = "Zip"
        Me.lblServiceSiteZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblServiceSiteCity
        '
        Me.lblServiceSiteCity.BackColor = System.Drawing.SystemColors.Control
        Me.lblServiceSiteCity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServiceSiteCity.Location = New System.Drawing.Point(12, 100)
        Me.lblServiceSiteCity.Name = "lblServiceSiteCity"
        Me.lblServiceSiteCity.Size = New System.Drawing.Size(56, 23)
        Me.lblServiceSiteCity.TabIndex = 17
        Me.lblServiceSiteCity.Text = "City"
        Me.lblServiceSiteCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblServiceSiteAddress
        '
        Me.lblServiceSiteAddress.BackColor = System.Drawing.SystemColors.Control
        Me.lblServiceSiteAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServiceSiteAddress.Location = New System.Drawing.Point(12, 72)
        Me.lblServiceSiteAddress.Name = "lblServiceSiteAddress"
        Me.lblServiceSiteAddress.Size = New System.Drawing.Size(56, 23)
        Me.lblServiceSiteAddress.TabIndex = 19
        Me.lblServiceSiteAddress.Text = "Address"
        Me.lblServiceSiteAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblServiceSiteName
        '
        Me.lblServiceSiteName.BackColor = System.Drawing.SystemColors.Control
        Me.lblServiceSiteName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServiceSiteName.Location = New System.Drawing.Point(12, 44)
        Me.lblServiceSiteName.Name = "lblServiceSiteName"
        Me.lblServiceSiteName.Size = New System.Drawing.Size(56, 23)
        Me.lblServiceSiteName.TabIndex = 18
        Me.lblServiceSiteName.Text = "Name"
        Me.lblServiceSiteName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblServiceSiteCityValue
        '
        Me.lblServiceSiteCityValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblServiceSiteCityValue.Location = New System.Drawing.Point(72, 100)
        Me.lblServiceSiteCityValue.Name = "lblServiceSiteCityValue"
        Me.lblServiceSiteCityValue.Size = New System.Drawing.Size(76, 23)
        Me.lblServiceSiteCityValue.TabIndex = 11
        Me.lblServiceSiteCityValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblServiceSiteZipValue
        '
        Me.lblServiceSiteZipValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblServiceSiteZipValue.Location = New System.Drawing.Point(72, 128)
        Me.lblServiceSiteZipValue.Name = "lblServiceSiteZipValue"
        Me.lblServiceSiteZipValue.Size = New System.Drawing.Size(72, 23)
        Me.lblServiceSiteZipValue.TabIndex = 10
        Me.lblServiceSiteZipValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblServiceSiteAddressValue
        '
        Me.lblServiceSiteAddressValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblServiceSiteAddressValue.Location = New System.Drawing.Point(72, 72)
        Me.lblServiceSiteAddressValue.Name = "lblServiceSiteAddressValue"
        Me.lblServiceSiteAddressValue.Size = New System.Drawing.Size(176, 23)
        Me.lblServiceSiteAddressValue.TabIndex = 12
        Me.lblServiceSiteAddressValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblServiceSiteIdValue
        '
        Me.lblServiceSiteIdValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblServiceSiteIdValue.Location = New System.Drawing.Point(72, 16)
        Me.lblServiceSiteIdValue.Name = "lblServiceSiteIdValue"
        Me.lblServiceSiteIdValue.Size = New System.Drawing.Size(32, 23)
        Me.lblServiceSiteIdValue.TabIndex = 14
        Me.lblServiceSiteIdValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblServiceSiteNameValue
        '
        Me.lblServiceSiteNameValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblServiceSiteNameValue.Location = New System.Drawing.Point(72, 44)
        Me.lblServiceSiteNameValue.Name = "lblServiceSiteNameValue"
        Me.lblServiceSiteNameValue.Size = New System.Drawing.Size(176, 23)
        Me.lblServiceSiteNameValue.TabIndex = 13
        Me.lblServiceSiteNameValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmClinic
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(566, 300)
        Me.Controls.Add(Me.lblClinicID)
        Me.Controls.Add(Me.lblServiceSiteZip)
        Me.Controls.Add(Me.lblServiceSiteCity)
        Me.Controls.Add(Me.lblServiceSiteAddress)
        Me.Controls.Add(Me.lblServiceSiteName)
        Me.Controls.Add(Me.lblServiceSiteCityValue)
        Me.Controls.Add(Me.lblServiceSiteZipValue)
        Me.Controls.Add(Me.lblServiceSiteAddressValue)
        Me.Controls.Add(Me.lblServiceSiteIdValue)
        Me.Controls.Add(Me.lblServiceSiteNameValue)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpClinicDefaults)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "AppAdmin\Edit_Clinic_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClinic"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.grpClinicDefaults.ResumeLayout(False)
        Me.grpClinicDefaults.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
