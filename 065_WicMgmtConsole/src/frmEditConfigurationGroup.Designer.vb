<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditConfigurationGroup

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

    'Windows Form Designer requires the following procedure
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpSettings = New System.Windows.Forms.GroupBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblCertHistNum = New System.Windows.Forms.Label
        Me.numCertHistNum = New System.Windows.Forms.NumericUpDown
        Me.lblBenefitHistNum = New System.Windows.Forms.Label
        Me.numBenefitHistNum = New System.Windows.Forms.NumericUpDown
        Me.lblImagesSelectedClinic = New System.Windows.Forms.Label
        Me.numImagesSelectedClinic = New System.Windows.Forms.NumericUpDown
        Me.lblImagesSkeletonClinic = New System.Windows.Forms.Label
        Me.numImagesSkeletonClinic = New System.Windows.Forms.NumericUpDown
        Me.chkAlertData = New System.Windows.Forms.CheckBox
        Me.chkHouseholdHistory = New System.Windows.Forms.CheckBox
        Me.chkTransferHistory = New System.Windows.Forms.CheckBox
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpSettings.SuspendLayout()
        CType(Me.numCertHistNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBenefitHistNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImagesSelectedClinic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImagesSkeletonClinic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(10, 23)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(170, 16)
        Me.lblDescription.Text = "Name:"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(186, 20)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.TabIndex = 0
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Size = New System.Drawing.Size(220, 20)
        Me.txtDescription.Tag = "Name"
        '
        'lblCertHistNum
        '
        Me.lblCertHistNum.Location = New System.Drawing.Point(10, 49)
        Me.lblCertHistNum.Name = "lblCertHistNum"
        Me.lblCertHistNum.Size = New System.Drawing.Size(170, 16)
        Me.lblCertHistNum.Text = "Certifications of history:"
        '
        'numCertHistNum
        '
        Me.numCertHistNum.Location = New System.Drawing.Point(186, 46)
        Me.numCertHistNum.Name = "numCertHistNum"
        Me.numCertHistNum.TabIndex = 1
        Me.numCertHistNum.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numCertHistNum.Size = New System.Drawing.Size(60, 20)
        '
        'lblBenefitHistNum
        '
        Me.lblBenefitHistNum.Location = New System.Drawing.Point(10, 75)
        Me.lblBenefitHistNum.Name = "lblBenefitHistNum"
        Me.lblBenefitHistNum.Size = New System.Drawing.Size(170, 16)
        Me.lblBenefitHistNum.Text = "Certifications of benefit history:"
        '
        'numBenefitHistNum
        '
        Me.numBenefitHistNum.Location = New System.Drawing.Point(186, 72)
        Me.numBenefitHistNum.Name = "numBenefitHistNum"
        Me.numBenefitHistNum.TabIndex = 2
        Me.numBenefitHistNum.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numBenefitHistNum.Size = New System.Drawing.Size(60, 20)
        '
        'lblImagesSelectedClinic
        '
        Me.lblImagesSelectedClinic.Location = New System.Drawing.Point(10, 101)
        Me.lblImagesSelectedClinic.Name = "lblImagesSelectedClinic"
        Me.lblImagesSelectedClinic.Size = New System.Drawing.Size(170, 16)
        Me.lblImagesSelectedClinic.Text = "Images, selected clinic:"
        '
        'numImagesSelectedClinic
        '
        Me.numImagesSelectedClinic.Location = New System.Drawing.Point(186, 98)
        Me.numImagesSelectedClinic.Name = "numImagesSelectedClinic"
        Me.numImagesSelectedClinic.TabIndex = 3
        Me.numImagesSelectedClinic.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numImagesSelectedClinic.Size = New System.Drawing.Size(60, 20)
        '
        'lblImagesSkeletonClinic
        '
        Me.lblImagesSkeletonClinic.Location = New System.Drawing.Point(10, 127)
        Me.lblImagesSkeletonClinic.Name = "lblImagesSkeletonClinic"
        Me.lblImagesSkeletonClinic.Size = New System.Drawing.Size(170, 16)
        Me.lblImagesSkeletonClinic.Text = "Images, other clinics:"
        '
        'numImagesSkeletonClinic
        '
        Me.numImagesSkeletonClinic.Location = New System.Drawing.Point(186, 124)
        Me.numImagesSkeletonClinic.Name = "numImagesSkeletonClinic"
        Me.numImagesSkeletonClinic.TabIndex = 4
        Me.numImagesSkeletonClinic.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numImagesSkeletonClinic.Size = New System.Drawing.Size(60, 20)
        '
        'chkAlertData
        '
        Me.chkAlertData.Location = New System.Drawing.Point(186, 150)
        Me.chkAlertData.Name = "chkAlertData"
        Me.chkAlertData.Size = New System.Drawing.Size(220, 20)
        Me.chkAlertData.TabIndex = 5
        Me.chkAlertData.Text = "Download alerts"
        '
        'chkHouseholdHistory
        '
        Me.chkHouseholdHistory.Location = New System.Drawing.Point(186, 176)
        Me.chkHouseholdHistory.Name = "chkHouseholdHistory"
        Me.chkHouseholdHistory.Size = New System.Drawing.Size(220, 20)
        Me.chkHouseholdHistory.TabIndex = 6
        Me.chkHouseholdHistory.Text = "Download household history"
        '
        'chkTransferHistory
        '
        Me.chkTransferHistory.Location = New System.Drawing.Point(186, 202)
        Me.chkTransferHistory.Name = "chkTransferHistory"
        Me.chkTransferHistory.Size = New System.Drawing.Size(220, 20)
        Me.chkTransferHistory.TabIndex = 7
        Me.chkTransferHistory.Text = "Download transfer history"
        '
        'chkActive
        '
        Me.chkActive.Location = New System.Drawing.Point(186, 228)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(220, 20)
        Me.chkActive.TabIndex = 8
        Me.chkActive.Text = "Active"
        '
        'grpSettings
        '
        Me.grpSettings.Controls.Add(Me.lblDescription)
        Me.grpSettings.Controls.Add(Me.txtDescription)
        Me.grpSettings.Controls.Add(Me.lblCertHistNum)
        Me.grpSettings.Controls.Add(Me.numCertHistNum)
        Me.grpSettings.Controls.Add(Me.lblBenefitHistNum)
        Me.grpSettings.Controls.Add(Me.numBenefitHistNum)
        Me.grpSettings.Controls.Add(Me.lblImagesSelectedClinic)
        Me.grpSettings.Controls.Add(Me.numImagesSelectedClinic)
        Me.grpSettings.Controls.Add(Me.lblImagesSkeletonClinic)
        Me.grpSettings.Controls.Add(Me.numImagesSkeletonClinic)
        Me.grpSettings.Controls.Add(Me.chkAlertData)
        Me.grpSettings.Controls.Add(Me.chkHouseholdHistory)
        Me.grpSettings.Controls.Add(Me.chkTransferHistory)
        Me.grpSettings.Controls.Add(Me.chkActive)
        Me.grpSettings.Location = New System.Drawing.Point(9, 8)
        Me.grpSettings.Name = "grpSettings"
        Me.grpSettings.Size = New System.Drawing.Size(420, 260)
        Me.grpSettings.TabIndex = 0
        Me.grpSettings.TabStop = False
        Me.grpSettings.Text = "Configuration Group"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(273, 276)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(354, 276)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'frmEditConfigurationGroup
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(440, 310)
        Me.Controls.Add(Me.grpSettings)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditConfigurationGroup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuration Group"
        CType(Me.numCertHistNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBenefitHistNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImagesSelectedClinic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImagesSkeletonClinic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSettings.ResumeLayout(False)
        Me.grpSettings.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpSettings As System.Windows.Forms.GroupBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblCertHistNum As System.Windows.Forms.Label
    Friend WithEvents numCertHistNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblBenefitHistNum As System.Windows.Forms.Label
    Friend WithEvents numBenefitHistNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblImagesSelectedClinic As System.Windows.Forms.Label
    Friend WithEvents numImagesSelectedClinic As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblImagesSkeletonClinic As System.Windows.Forms.Label
    Friend WithEvents numImagesSkeletonClinic As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkAlertData As System.Windows.Forms.CheckBox
    Friend WithEvents chkHouseholdHistory As System.Windows.Forms.CheckBox
    Friend WithEvents chkTransferHistory As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
