<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgencies
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpAgencies = New System.Windows.Forms.GroupBox
        Me.dgAgencies = New WIC.Windows.Common.DataGrid
        Me.grpDetails = New System.Windows.Forms.GroupBox
        Me.lblAgencyId = New System.Windows.Forms.Label
        Me.txtAgencyId = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.lblState = New System.Windows.Forms.Label
        Me.txtState = New System.Windows.Forms.TextBox
        Me.lblZipCode = New System.Windows.Forms.Label
        Me.txtZipCode = New System.Windows.Forms.TextBox
        Me.lblTelephone = New System.Windows.Forms.Label
        Me.txtTelephone = New System.Windows.Forms.TextBox
        Me.lblFairHearingOfficerName = New System.Windows.Forms.Label
        Me.txtFairHearingOfficerName = New System.Windows.Forms.TextBox
        Me.lblFairHearingOfficerTelephone = New System.Windows.Forms.Label
        Me.txtFairHearingOfficerTelephone = New System.Windows.Forms.TextBox
        Me.chkStatewide = New System.Windows.Forms.CheckBox
        Me.chkHiddenAgency = New System.Windows.Forms.CheckBox
        Me.chkRequireClinic = New System.Windows.Forms.CheckBox
        Me.chkRequireProvider = New System.Windows.Forms.CheckBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpAgencies.SuspendLayout()
        Me.grpDetails.SuspendLayout()
        CType(Me.dgAgencies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpAgencies
        '
        Me.grpAgencies.Controls.Add(Me.dgAgencies)
        Me.grpAgencies.Location = New System.Drawing.Point(8, 4)
        Me.grpAgencies.Name = "grpAgencies"
        Me.grpAgencies.Size = New System.Drawing.Size(560, 200)
        Me.grpAgencies.TabIndex = 0
        Me.grpAgencies.TabStop = False
        Me.grpAgencies.Text = ""
        '
        'dgAgencies
        '
        Me.dgAgencies.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgAgencies.CaptionVisible = False
        Me.dgAgencies.DataMember = ""
        Me.dgAgencies.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgAgencies.Mode = WIC.Windows.Common.SelectionMode.Normal
        Me.dgAgencies.ReadOnly = True
        Me.dgAgencies.Location = New System.Drawing.Point(8, 16)
        Me.dgAgencies.Name = "dgAgencies"
        Me.dgAgencies.Size = New System.Drawing.Size(540, 174)
        Me.dgAgencies.TabIndex = 1
        '
        'grpDetails
        '
        Me.grpDetails.Controls.Add(Me.lblAgencyId)
        Me.grpDetails.Controls.Add(Me.txtAgencyId)
        Me.grpDetails.Controls.Add(Me.lblName)
        Me.grpDetails.Controls.Add(Me.txtName)
        Me.grpDetails.Controls.Add(Me.lblAddress)
        Me.grpDetails.Controls.Add(Me.txtAddress)
        Me.grpDetails.Controls.Add(Me.lblCity)
        Me.grpDetails.Controls.Add(Me.txtCity)
        Me.grpDetails.Controls.Add(Me.lblState)
        Me.grpDetails.Controls.Add(Me.txtState)
        Me.grpDetails.Controls.Add(Me.lblZipCode)
        Me.grpDetails.Controls.Add(Me.txtZipCode)
        Me.grpDetails.Controls.Add(Me.lblTelephone)
        Me.grpDetails.Controls.Add(Me.txtTelephone)
        Me.grpDetails.Controls.Add(Me.lblFairHearingOfficerName)
        Me.grpDetails.Controls.Add(Me.txtFairHearingOfficerName)
        Me.grpDetails.Controls.Add(Me.lblFairHearingOfficerTelephone)
        Me.grpDetails.Controls.Add(Me.txtFairHearingOfficerTelephone)
        Me.grpDetails.Controls.Add(Me.chkStatewide)
        Me.grpDetails.Controls.Add(Me.chkHiddenAgency)
        Me.grpDetails.Controls.Add(Me.chkRequireClinic)
        Me.grpDetails.Controls.Add(Me.chkRequireProvider)
        Me.grpDetails.Location = New System.Drawing.Point(8, 210)
        Me.grpDetails.Name = "grpDetails"
        Me.grpDetails.Size = New System.Drawing.Size(560, 236)
        Me.grpDetails.TabIndex = 2
        Me.grpDetails.TabStop = False
        Me.grpDetails.Text = "Agency"
        '
        'lblAgencyId
        '
        Me.lblAgencyId.AutoSize = True
        Me.lblAgencyId.Location = New System.Drawing.Point(10, 23)
        Me.lblAgencyId.Name = "lblAgencyId"
        Me.lblAgencyId.TabIndex = 3
        Me.lblAgencyId.Text = "Agency:"
        '
        'txtAgencyId
        '
        Me.txtAgencyId.MaxLength = 3
        Me.txtAgencyId.Location = New System.Drawing.Point(150, 20)
        Me.txtAgencyId.Name = "txtAgencyId"
        Me.txtAgencyId.Size = New System.Drawing.Size(50, 20)
        Me.txtAgencyId.TabIndex = 4
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(10, 46)
        Me.lblName.Name = "lblName"
        Me.lblName.TabIndex = 5
        Me.lblName.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.MaxLength = 50
        Me.txtName.Location = New System.Drawing.Point(150, 43)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(380, 20)
        Me.txtName.TabIndex = 6
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(10, 69)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.TabIndex = 7
        Me.lblAddress.Text = "Address:"
        '
        'txtAddress
        '
        Me.txtAddress.MaxLength = 50
        Me.txtAddress.Location = New System.Drawing.Point(150, 66)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(380, 20)
        Me.txtAddress.TabIndex = 8
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(10, 92)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.TabIndex = 9
        Me.lblCity.Text = "City:"
        '
        'txtCity
        '
        Me.txtCity.MaxLength = 30
        Me.txtCity.Location = New System.Drawing.Point(150, 89)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(200, 20)
        Me.txtCity.TabIndex = 10
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(10, 115)
        Me.lblState.Name = "lblState"
        Me.lblState.TabIndex = 11
        Me.lblState.Text = "State:"
        '
        'txtState
        '
        Me.txtState.MaxLength = 2
        Me.txtState.Location = New System.Drawing.Point(150, 112)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(40, 20)
        Me.txtState.TabIndex = 12
        '
        'lblZipCode
        '
        Me.lblZipCode.AutoSize = True
        Me.lblZipCode.Location = New System.Drawing.Point(10, 138)
        Me.lblZipCode.Name = "lblZipCode"
        Me.lblZipCode.TabIndex = 13
        Me.lblZipCode.Text = "ZIP Code:"
        '
        'txtZipCode
        '
        Me.txtZipCode.MaxLength = 9
        Me.txtZipCode.Location = New System.Drawing.Point(150, 135)
        Me.txtZipCode.Name = "txtZipCode"
        Me.txtZipCode.Size = New System.Drawing.Size(90, 20)
        Me.txtZipCode.TabIndex = 14
        '
        'lblTelephone
        '
        Me.lblTelephone.AutoSize = True
        Me.lblTelephone.Location = New System.Drawing.Point(10, 161)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.TabIndex = 15
        Me.lblTelephone.Text = "Telephone:"
        '
        'txtTelephone
        '
        Me.txtTelephone.MaxLength = 20
        Me.txtTelephone.Location = New System.Drawing.Point(150, 158)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Size = New System.Drawing.Size(140, 20)
        Me.txtTelephone.TabIndex = 16
        '
        'lblFairHearingOfficerName
        '
        Me.lblFairHearingOfficerName.AutoSize = True
        Me.lblFairHearingOfficerName.Location = New System.Drawing.Point(10, 184)
        Me.lblFairHearingOfficerName.Name = "lblFairHearingOfficerName"
        Me.lblFairHearingOfficerName.TabIndex = 17
        Me.lblFairHearingOfficerName.Text = "Fair Hearing Officer:"
        '
        'txtFairHearingOfficerName
        '
        Me.txtFairHearingOfficerName.MaxLength = 50
        Me.txtFairHearingOfficerName.Location = New System.Drawing.Point(150, 181)
        Me.txtFairHearingOfficerName.Name = "txtFairHearingOfficerName"
        Me.txtFairHearingOfficerName.Size = New System.Drawing.Size(300, 20)
        Me.txtFairHearingOfficerName.TabIndex = 18
        '
        'lblFairHearingOfficerTelephone
        '
        Me.lblFairHearingOfficerTelephone.AutoSize = True
        Me.lblFairHearingOfficerTelephone.Location = New System.Drawing.Point(10, 207)
        Me.lblFairHearingOfficerTelephone.Name = "lblFairHearingOfficerTelephone"
        Me.lblFairHearingOfficerTelephone.TabIndex = 19
        Me.lblFairHearingOfficerTelephone.Text = "Officer Telephone:"
        '
        'txtFairHearingOfficerTelephone
        '
        Me.txtFairHearingOfficerTelephone.MaxLength = 10
        Me.txtFairHearingOfficerTelephone.Location = New System.Drawing.Point(150, 204)
        Me.txtFairHearingOfficerTelephone.Name = "txtFairHearingOfficerTelephone"
        Me.txtFairHearingOfficerTelephone.Size = New System.Drawing.Size(110, 20)
        Me.txtFairHearingOfficerTelephone.TabIndex = 20
        '
        'chkStatewide
        '
        Me.chkStatewide.AutoSize = True
        Me.chkStatewide.Location = New System.Drawing.Point(150, 229)
        Me.chkStatewide.Name = "chkStatewide"
        Me.chkStatewide.TabIndex = 21
        Me.chkStatewide.Text = "Statewide"
        '
        'chkHiddenAgency
        '
        Me.chkHiddenAgency.AutoSize = True
        Me.chkHiddenAgency.Location = New System.Drawing.Point(250, 229)
        Me.chkHiddenAgency.Name = "chkHiddenAgency"
        Me.chkHiddenAgency.TabIndex = 22
        Me.chkHiddenAgency.Text = "Hidden"
        '
        'chkRequireClinic
        '
        Me.chkRequireClinic.AutoSize = True
        Me.chkRequireClinic.Location = New System.Drawing.Point(330, 229)
        Me.chkRequireClinic.Name = "chkRequireClinic"
        Me.chkRequireClinic.TabIndex = 23
        Me.chkRequireClinic.Text = "Requires Medical Clinic"
        '
        'chkRequireProvider
        '
        Me.chkRequireProvider.AutoSize = True
        Me.chkRequireProvider.Location = New System.Drawing.Point(150, 249)
        Me.chkRequireProvider.Name = "chkRequireProvider"
        Me.chkRequireProvider.TabIndex = 24
        Me.chkRequireProvider.Text = "Requires Medical Provider"
        '
        'btnNew
        '
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNew.Location = New System.Drawing.Point(232, 456)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(80, 23)
        Me.btnNew.TabIndex = 25
        Me.btnNew.Text = "&New"
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(316, 456)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 23)
        Me.btnSave.TabIndex = 26
        Me.btnSave.Text = "&Save"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(400, 456)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(80, 23)
        Me.btnDelete.TabIndex = 27
        Me.btnDelete.Text = "&Delete"
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(484, 456)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.TabIndex = 28
        Me.btnClose.Text = "Close"
        '
        'frmAgencies
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(576, 488)
        Me.Controls.Add(Me.grpAgencies)
        Me.Controls.Add(Me.grpDetails)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Agencies_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAgencies"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Agencies"
        Me.grpAgencies.ResumeLayout(False)
        Me.grpAgencies.PerformLayout()
        Me.grpDetails.ResumeLayout(False)
        Me.grpDetails.PerformLayout()
        CType(Me.dgAgencies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpAgencies As System.Windows.Forms.GroupBox
    Friend WithEvents dgAgencies As WIC.Windows.Common.DataGrid
    Friend WithEvents grpDetails As System.Windows.Forms.GroupBox
    Friend WithEvents lblAgencyId As System.Windows.Forms.Label
    Friend WithEvents txtAgencyId As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents lblZipCode As System.Windows.Forms.Label
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    Friend WithEvents lblTelephone As System.Windows.Forms.Label
    Friend WithEvents txtTelephone As System.Windows.Forms.TextBox
    Friend WithEvents lblFairHearingOfficerName As System.Windows.Forms.Label
    Friend WithEvents txtFairHearingOfficerName As System.Windows.Forms.TextBox
    Friend WithEvents lblFairHearingOfficerTelephone As System.Windows.Forms.Label
    Friend WithEvents txtFairHearingOfficerTelephone As System.Windows.Forms.TextBox
    Friend WithEvents chkStatewide As System.Windows.Forms.CheckBox
    Friend WithEvents chkHiddenAgency As System.Windows.Forms.CheckBox
    Friend WithEvents chkRequireClinic As System.Windows.Forms.CheckBox
    Friend WithEvents chkRequireProvider As System.Windows.Forms.CheckBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
