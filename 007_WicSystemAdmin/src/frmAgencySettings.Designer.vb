<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgencySettings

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
        Me.lblAgency = New System.Windows.Forms.Label
        Me.lblAgencyValue = New System.Windows.Forms.Label
        Me.grpFairHearing = New System.Windows.Forms.GroupBox
        Me.lblFairHearingOfficerName = New System.Windows.Forms.Label
        Me.txtFairHearingOfficerName = New System.Windows.Forms.TextBox
        Me.lblFairHearingOfficerTelephone = New System.Windows.Forms.Label
        Me.txtFairHearingOfficerTelephone = New System.Windows.Forms.TextBox
        Me.grpReferrals = New System.Windows.Forms.GroupBox
        Me.chkRequireClinic = New System.Windows.Forms.CheckBox
        Me.chkRequireProvider = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpFairHearing.SuspendLayout()
        Me.grpReferrals.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblAgency
        '
        Me.lblAgency.Location = New System.Drawing.Point(12, 12)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(100, 16)
        Me.lblAgency.Text = "Agency:"
        '
        'lblAgencyValue
        '
        Me.lblAgencyValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAgencyValue.Location = New System.Drawing.Point(118, 12)
        Me.lblAgencyValue.Name = "lblAgencyValue"
        Me.lblAgencyValue.Size = New System.Drawing.Size(260, 16)
        '
        'lblFairHearingOfficerName
        '
        Me.lblFairHearingOfficerName.Location = New System.Drawing.Point(10, 25)
        Me.lblFairHearingOfficerName.Name = "lblFairHearingOfficerName"
        Me.lblFairHearingOfficerName.Size = New System.Drawing.Size(95, 16)
        Me.lblFairHearingOfficerName.Text = "Officer Name:"
        '
        'txtFairHearingOfficerName
        '
        Me.txtFairHearingOfficerName.Location = New System.Drawing.Point(108, 22)
        Me.txtFairHearingOfficerName.MaxLength = 50
        Me.txtFairHearingOfficerName.Name = "txtFairHearingOfficerName"
        Me.txtFairHearingOfficerName.Size = New System.Drawing.Size(240, 20)
        Me.txtFairHearingOfficerName.TabIndex = 0
        Me.txtFairHearingOfficerName.Tag = "Fair Hearing Officer Name"
        '
        'lblFairHearingOfficerTelephone
        '
        Me.lblFairHearingOfficerTelephone.Location = New System.Drawing.Point(10, 51)
        Me.lblFairHearingOfficerTelephone.Name = "lblFairHearingOfficerTelephone"
        Me.lblFairHearingOfficerTelephone.Size = New System.Drawing.Size(95, 16)
        Me.lblFairHearingOfficerTelephone.Text = "Telephone:"
        '
        'txtFairHearingOfficerTelephone
        '
        Me.txtFairHearingOfficerTelephone.Location = New System.Drawing.Point(108, 48)
        Me.txtFairHearingOfficerTelephone.MaxLength = 10
        Me.txtFairHearingOfficerTelephone.Name = "txtFairHearingOfficerTelephone"
        Me.txtFairHearingOfficerTelephone.Size = New System.Drawing.Size(100, 20)
        Me.txtFairHearingOfficerTelephone.TabIndex = 1
        Me.txtFairHearingOfficerTelephone.Tag = "Fair Hearing Officer Telephone"
        '
        'grpFairHearing
        '
        Me.grpFairHearing.Controls.Add(Me.lblFairHearingOfficerName)
        Me.grpFairHearing.Controls.Add(Me.txtFairHearingOfficerName)
        Me.grpFairHearing.Controls.Add(Me.lblFairHearingOfficerTelephone)
        Me.grpFairHearing.Controls.Add(Me.txtFairHearingOfficerTelephone)
        Me.grpFairHearing.Location = New System.Drawing.Point(10, 38)
        Me.grpFairHearing.Name = "grpFairHearing"
        Me.grpFairHearing.Size = New System.Drawing.Size(366, 80)
        Me.grpFairHearing.TabIndex = 0
        Me.grpFairHearing.TabStop = False
        Me.grpFairHearing.Text = "Fair Hearing Officer"
        '
        'chkRequireClinic
        '
        Me.chkRequireClinic.Location = New System.Drawing.Point(12, 20)
        Me.chkRequireClinic.Name = "chkRequireClinic"
        Me.chkRequireClinic.Size = New System.Drawing.Size(300, 20)
        Me.chkRequireClinic.TabIndex = 0
        Me.chkRequireClinic.Text = "Require a medical clinic for each participant"
        '
        'chkRequireProvider
        '
        Me.chkRequireProvider.Location = New System.Drawing.Point(12, 44)
        Me.chkRequireProvider.Name = "chkRequireProvider"
        Me.chkRequireProvider.Size = New System.Drawing.Size(300, 20)
        Me.chkRequireProvider.TabIndex = 1
        Me.chkRequireProvider.Text = "Require a medical provider for each participant"
        '
        'grpReferrals
        '
        Me.grpReferrals.Controls.Add(Me.chkRequireClinic)
        Me.grpReferrals.Controls.Add(Me.chkRequireProvider)
        Me.grpReferrals.Location = New System.Drawing.Point(10, 126)
        Me.grpReferrals.Name = "grpReferrals"
        Me.grpReferrals.Size = New System.Drawing.Size(366, 74)
        Me.grpReferrals.TabIndex = 1
        Me.grpReferrals.TabStop = False
        Me.grpReferrals.Text = "Medical Referrals"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(220, 210)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(301, 210)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'frmAgencySettings
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(388, 244)
        Me.Controls.Add(Me.lblAgency)
        Me.Controls.Add(Me.lblAgencyValue)
        Me.Controls.Add(Me.grpFairHearing)
        Me.Controls.Add(Me.grpReferrals)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAgencySettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Agency Settings"
        Me.grpFairHearing.ResumeLayout(False)
        Me.grpFairHearing.PerformLayout()
        Me.grpReferrals.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblAgency As System.Windows.Forms.Label
    Friend WithEvents lblAgencyValue As System.Windows.Forms.Label
    Friend WithEvents grpFairHearing As System.Windows.Forms.GroupBox
    Friend WithEvents lblFairHearingOfficerName As System.Windows.Forms.Label
    Friend WithEvents txtFairHearingOfficerName As System.Windows.Forms.TextBox
    Friend WithEvents lblFairHearingOfficerTelephone As System.Windows.Forms.Label
    Friend WithEvents txtFairHearingOfficerTelephone As System.Windows.Forms.TextBox
    Friend WithEvents grpReferrals As System.Windows.Forms.GroupBox
    Friend WithEvents chkRequireClinic As System.Windows.Forms.CheckBox
    Friend WithEvents chkRequireProvider As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
