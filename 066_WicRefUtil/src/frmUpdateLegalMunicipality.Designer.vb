<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateLegalMunicipality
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
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblFIPSCode As System.Windows.Forms.Label
    Friend WithEvents lblLegalMunicipalityID As System.Windows.Forms.Label
    Friend WithEvents lblHealthCountyID As System.Windows.Forms.Label
    Friend WithEvents lblAltitudeId As System.Windows.Forms.Label
    Friend WithEvents cboHealthCountyID As System.Windows.Forms.ComboBox
    Friend WithEvents umeLegalMunicipalityId As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeFIPSCode As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents cboAltitude As System.Windows.Forms.ComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblName = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblLegalMunicipalityID = New System.Windows.Forms.Label
        Me.lblFIPSCode = New System.Windows.Forms.Label
        Me.lblHealthCountyID = New System.Windows.Forms.Label
        Me.lblAltitudeId = New System.Windows.Forms.Label
        Me.cboHealthCountyID = New System.Windows.Forms.ComboBox
        Me.umeLegalMunicipalityId = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeFIPSCode = New WIC.Windows.Common.UltraMaskedEditControl
        Me.txtName = New System.Windows.Forms.TextBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.cboAltitude = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(268, 144)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(52, 68)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(68, 14)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(184, 144)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'lblLegalMunicipalityID
        '
        Me.lblLegalMunicipalityID.Location = New System.Drawing.Point(8, 12)
        Me.lblLegalMunicipalityID.Name = "lblLegalMunicipalityID"
        Me.lblLegalMunicipalityID.Size = New System.Drawing.Size(112, 20)
        Me.lblLegalMunicipalityID.TabIndex = 0
        Me.lblLegalMunicipalityID.Text = "Legal Municipality ID"
        Me.lblLegalMunicipalityID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFIPSCode
        '
        Me.lblFIPSCode.Location = New System.Drawing.Point(-4, 86)
        Me.lblFIPSCode.Name = "lblFIPSCode"
        Me.lblFIPSCode.Size = New System.Drawing.Size(124, 20)
        Me.lblFIPSCode.TabIndex = 0
        Me.lblFIPSCode.Text = "Municipality FIPS Code"
        Me.lblFIPSCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHealthCountyID
        '
        Me.lblHealthCountyID.Location = New System.Drawing.Point(20, 36)
        Me.lblHealthCountyID.Name = "lblHealthCountyID"
        Me.lblHealthCountyID.Size = New System.Drawing.Size(100, 20)
        Me.lblHealthCountyID.TabIndex = 0
        Me.lblHealthCountyID.Text = "Health County ID"
        Me.lblHealthCountyID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAltitudeId
        '
        Me.lblAltitudeId.Location = New System.Drawing.Point(20, 113)
        Me.lblAltitudeId.Name = "lblAltitudeId"
        Me.lblAltitudeId.Size = New System.Drawing.Size(100, 20)
        Me.lblAltitudeId.TabIndex = 0
        Me.lblAltitudeId.Text = "Altitude"
        Me.lblAltitudeId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboHealthCountyID
        '
        Me.cboHealthCountyID.Location = New System.Drawing.Point(124, 36)
        Me.cboHealthCountyID.Name = "cboHealthCountyID"
        Me.cboHealthCountyID.Size = New System.Drawing.Size(220, 21)
        Me.cboHealthCountyID.TabIndex = 1
        Me.cboHealthCountyID.Tag = "HealthCountyID"
        '
        'umeLegalMunicipalityId
        '
        Me.umeLegalMunicipalityId.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeLegalMunicipalityId.InputMask = "9999"
        Me.umeLegalMunicipalityId.Location = New System.Drawing.Point(124, 12)
        Me.umeLegalMunicipalityId.Name = "umeLegalMunicipalityId"
        Me.umeLegalMunicipalityId.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeLegalMunicipalityId.Size = New System.Drawing.Size(36, 20)
        Me.umeLegalMunicipalityId.TabIndex = 0
        Me.umeLegalMunicipalityId.Tag = "LegalMunicipalityId"
        '
        'umeFIPSCode
        '
        Me.umeFIPSCode.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeFIPSCode.InputMask = "99999"
        Me.umeFIPSCode.Location = New System.Drawing.Point(124, 88)
        Me.umeFIPSCode.Name = "umeFIPSCode"
        Me.umeFIPSCode.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeFIPSCode.Size = New System.Drawing.Size(60, 20)
        Me.umeFIPSCode.TabIndex = 3
        Me.umeFIPSCode.Tag = "FIPSCode"
        '
        'txtName
        '
        Me.txtName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtName.Location = New System.Drawing.Point(124, 64)
        Me.txtName.MaxLength = 30
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(216, 20)
        Me.txtName.TabIndex = 2
        Me.txtName.Tag = "Name"
        Me.txtName.Text = ""
        '
        'HelpProvider1
        '
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Legal_Municipality_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.HelpProvider1.SetShowHelp(Me, True)
        '
        'cboAltitude
        '
        Me.cboAltitude.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAltitude.Location = New System.Drawing.Point(124, 112)
        Me.cboAltitude.Name = "cboAltitude"
        Me.cboAltitude.Size = New System.Drawing.Size(220, 21)
        Me.cboAltitude.TabIndex = 4
        Me.cboAltitude.Tag = "Altitude"
        '
        'frmUpdateLegalMunicipality
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(350, 176)
        Me.Controls.Add(Me.cboAltitude)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.umeFIPSCode)
        Me.Controls.Add(Me.umeLegalMunicipalityId)
        Me.Controls.Add(Me.cboHealthCountyID)
        Me.Controls.Add(Me.lblAltitudeId)
        Me.Controls.Add(Me.lblHealthCountyID)
        Me.Controls.Add(Me.lblFIPSCode)
        Me.Controls.Add(Me.lblLegalMunicipalityID)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateLegalMunicipality"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

End Class
