Partial Class frmComplianceBuyWizard
    Inherits WIC.Windows.Vendor.frmDialogBase

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnVoid As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ctlFoodPrescription As WIC.Windows.Participant.ctlFoodPrescription
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents ctlParticipantInfo As WIC.Windows.Vendor.ctlParticipantInfo
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnSetupEBTCard As System.Windows.Forms.Button
    Friend WithEvents btnIssueEBT As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ComplianceBuy1 As WIC.Vendor.ComplianceBuy = New WIC.Vendor.ComplianceBuy()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComplianceBuyWizard))
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnVoid = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ctlFoodPrescription = New WIC.Windows.Participant.ctlFoodPrescription()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.btnSetupEBTCard = New System.Windows.Forms.Button()
        Me.btnIssueEBT = New System.Windows.Forms.Button()
        Me.ctlParticipantInfo = New WIC.Windows.Vendor.ctlParticipantInfo()
        Me.SuspendLayout()
        '
        'btnNext
        '
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext.Location = New System.Drawing.Point(598, 393)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 8
        Me.btnNext.Text = "&Next >"
        '
        'btnBack
        '
        Me.btnBack.Enabled = False
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBack.Location = New System.Drawing.Point(517, 393)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 7
        Me.btnBack.Text = "< &Back"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(679, 393)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Close"
        '
        'btnVoid
        '
        Me.btnVoid.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVoid.Location = New System.Drawing.Point(355, 393)
        Me.btnVoid.Name = "btnVoid"
        Me.btnVoid.Size = New System.Drawing.Size(75, 23)
        Me.btnVoid.TabIndex = 5
        Me.btnVoid.Text = "&Void"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(679, 393)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'ctlFoodPrescription
        '
        Me.ctlFoodPrescription.ApplicationMode = WIC.Windows.Participant.ApplicationMode.Normal
        Me.ctlFoodPrescription.BackColor = System.Drawing.SystemColors.Control
        Me.ctlFoodPrescription.IsComplianceBuy = False
        Me.ctlFoodPrescription.IsEnabled = True
        Me.ctlFoodPrescription.IsViewOnly = False
        Me.ctlFoodPrescription.Location = New System.Drawing.Point(7, 7)
        Me.ctlFoodPrescription.Mode = WIC.Windows.Participant.ctlParticipantControlBase.ModeEnum.Edit
        Me.ctlFoodPrescription.Name = "ctlFoodPrescription"
        Me.ctlFoodPrescription.Padding = New System.Windows.Forms.Padding(5)
        Me.ctlFoodPrescription.Participant = Nothing
        Me.ctlFoodPrescription.ShowPreviousPrescriptions = False
        Me.ctlFoodPrescription.Size = New System.Drawing.Size(752, 376)
        Me.ctlFoodPrescription.StaffMember = Nothing
        Me.ctlFoodPrescription.TabIndex = 2
        Me.ctlFoodPrescription.Tag = "FoodPrescription"
        Me.ctlFoodPrescription.Visible = False
        '
        'btnSend
        '
        Me.btnSend.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSend.Location = New System.Drawing.Point(436, 393)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(75, 23)
        Me.btnSend.TabIndex = 6
        Me.btnSend.Text = "Sen&d"
        '
        'btnSetupEBTCard
        '
        Me.btnSetupEBTCard.Enabled = False
        Me.btnSetupEBTCard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSetupEBTCard.Location = New System.Drawing.Point(12, 393)
        Me.btnSetupEBTCard.Name = "btnSetupEBTCard"
        Me.btnSetupEBTCard.Size = New System.Drawing.Size(144, 23)
        Me.btnSetupEBTCard.TabIndex = 3
        Me.btnSetupEBTCard.Text = "&Setup EBT Card Account"
        Me.btnSetupEBTCard.Visible = False
        '
        'btnIssueEBT
        '
        Me.btnIssueEBT.Enabled = False
        Me.btnIssueEBT.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnIssueEBT.Location = New System.Drawing.Point(12, 393)
        Me.btnIssueEBT.Name = "btnIssueEBT"
        Me.btnIssueEBT.Size = New System.Drawing.Size(75, 23)
        Me.btnIssueEBT.TabIndex = 4
        Me.btnIssueEBT.Text = "&Issue EBT"
        Me.btnIssueEBT.Visible = False
        '
        'ctlParticipantInfo
        '
        ComplianceBuy1.ActionDate = New Date(CType(0, Long))
        ComplianceBuy1.AgencyId = ""
        ComplianceBuy1.AuthrepFirstName = ""
        ComplianceBuy1.AuthRepLastName = ""
        ComplianceBuy1.AuthRepMiddleInitial = ""
        ComplianceBuy1.ComplianceBuyId = 0
        ComplianceBuy1.CreateDate = New Date(CType(0, Long))
        ComplianceBuy1.CreateUserId = ""
        ComplianceBuy1.DateOfBirth = New Date(CType(0, Long))
        ComplianceBuy1.FieldValues = CType(resources.GetObject("ComplianceBuy1.FieldValues"), DRALENIA.BPDS.DataAccess.FieldValues)
        ComplianceBuy1.FirstDateToUse = New Date(CType(0, Long))
        ComplianceBuy1.FirstName = ""
        ComplianceBuy1.FoodPrescriptions = Nothing
        ComplianceBuy1.HouseHoldID = ""
        ComplianceBuy1.InvestigatorID = 0
        ComplianceBuy1.LastDateToUse = New Date(CType(0, Long))
        ComplianceBuy1.LastName = ""
        ComplianceBuy1.ModifyDate = New Date(CType(0, Long))
        ComplianceBuy1.ModifyUserId = ""
        ComplianceBuy1.ProgramCode = ""
        ComplianceBuy1.ServiceSiteId = ""
        ComplianceBuy1.StateWicId = ""
        ComplianceBuy1.UpdateRecordCode = ""
        ComplianceBuy1.VendorId = ""
        ComplianceBuy1.WicStatusCode = ""
        Me.ctlParticipantInfo.ComplianceBuy = ComplianceBuy1
        Me.ctlParticipantInfo.Location = New System.Drawing.Point(7, 7)
        Me.ctlParticipantInfo.Name = "ctlParticipantInfo"
        Me.ctlParticipantInfo.Size = New System.Drawing.Size(752, 376)
        Me.ctlParticipantInfo.TabIndex = 1
        '
        'frmComplianceBuyWizard
        '
        Me.AcceptButton = Me.btnNext
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(766, 424)
        Me.Controls.Add(Me.btnIssueEBT)
        Me.Controls.Add(Me.btnSetupEBTCard)
        Me.Controls.Add(Me.ctlParticipantInfo)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnVoid)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.ctlFoodPrescription)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "13700")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmComplianceBuyWizard"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Compliance Buy"
        Me.ResumeLayout(False)

    End Sub

End Class
