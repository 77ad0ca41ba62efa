<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvestigationResult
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
    Friend WithEvents grpParticipantUnderInvestigation As System.Windows.Forms.GroupBox
    Friend WithEvents grpPossibleMatch As System.Windows.Forms.GroupBox
    Friend WithEvents grpInvestigationResult As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblInvestigationCode As System.Windows.Forms.Label
    Friend WithEvents lblInvestigationDate As System.Windows.Forms.Label
    Friend WithEvents lblInvestigationDateValue As System.Windows.Forms.Label
    Friend WithEvents lblStateWicId As System.Windows.Forms.Label
    Friend WithEvents lblStateWicIdValue As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblNameValue As System.Windows.Forms.Label
    Friend WithEvents lblHouseHoldId As System.Windows.Forms.Label
    Friend WithEvents lblHouseHoldIdValue As System.Windows.Forms.Label
    Friend WithEvents lblGender1 As System.Windows.Forms.Label
    Friend WithEvents lblDateOfBirth As System.Windows.Forms.Label
    Friend WithEvents lblDateOfBirthValue As System.Windows.Forms.Label
    Friend WithEvents lblAgency As System.Windows.Forms.Label
    Friend WithEvents lblAgencyValue As System.Windows.Forms.Label
    Friend WithEvents lblClinic As System.Windows.Forms.Label
    Friend WithEvents lblParticipationDate As System.Windows.Forms.Label
    Friend WithEvents lblParticipationDateValue As System.Windows.Forms.Label
    Friend WithEvents lblStateWicId2 As System.Windows.Forms.Label
    Friend WithEvents lblStateWicId2Value As System.Windows.Forms.Label
    Friend WithEvents lblName2 As System.Windows.Forms.Label
    Friend WithEvents lblName2Value As System.Windows.Forms.Label
    Friend WithEvents lblHouseHoldId2 As System.Windows.Forms.Label
    Friend WithEvents lblHouseHoldId2Value As System.Windows.Forms.Label
    Friend WithEvents lblGender2 As System.Windows.Forms.Label
    Friend WithEvents lblGender2Value As System.Windows.Forms.Label
    Friend WithEvents lblDateOfBirth2 As System.Windows.Forms.Label
    Friend WithEvents lblDateOfBirth2Value As System.Windows.Forms.Label
    Friend WithEvents cboInvestigationCode As System.Windows.Forms.ComboBox
    Friend WithEvents lblGender1Value As System.Windows.Forms.Label
    Friend WithEvents lblServicesiteIdValue As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpParticipantUnderInvestigation = New System.Windows.Forms.GroupBox
        Me.lblParticipationDateValue = New System.Windows.Forms.Label
        Me.lblParticipationDate = New System.Windows.Forms.Label
        Me.lblServicesiteIdValue = New System.Windows.Forms.Label
        Me.lblClinic = New System.Windows.Forms.Label
        Me.lblAgencyValue = New System.Windows.Forms.Label
        Me.lblAgency = New System.Windows.Forms.Label
        Me.lblDateOfBirthValue = New System.Windows.Forms.Label
        Me.lblDateOfBirth = New System.Windows.Forms.Label
        Me.lblGender1Value = New System.Windows.Forms.Label
        Me.lblGender1 = New System.Windows.Forms.Label
        Me.lblHouseHoldIdValue = New System.Windows.Forms.Label
        Me.lblHouseHoldId = New System.Windows.Forms.Label
        Me.lblNameValue = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lblStateWicIdValue = New System.Windows.Forms.Label
        Me.lblStateWicId = New System.Windows.Forms.Label
        Me.grpPossibleMatch = New System.Windows.Forms.GroupBox
        Me.lblDateOfBirth2Value = New System.Windows.Forms.Label
        Me.lblDateOfBirth2 = New System.Windows.Forms.Label
        Me.lblGender2Value = New System.Windows.Forms.Label
        Me.lblGender2 = New System.Windows.Forms.Label
        Me.lblHouseHoldId2Value = New System.Windows.Forms.Label
        Me.lblHouseHoldId2 = New System.Windows.Forms.Label
        Me.lblName2Value = New System.Windows.Forms.Label
        Me.lblName2 = New System.Windows.Forms.Label
        Me.lblStateWicId2Value = New System.Windows.Forms.Label
        Me.lblStateWicId2 = New System.Windows.Forms.Label
        Me.grpInvestigationResult = New System.Windows.Forms.GroupBox
        Me.lblInvestigationDateValue = New System.Windows.Forms.Label
        Me.lblInvestigationDate = New System.Windows.Forms.Label
        Me.lblInvestigationCode = New System.Windows.Forms.Label
        Me.cboInvestigationCode = New System.Windows.Forms.ComboBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpParticipantUnderInvestigation.SuspendLayout()
        Me.grpPossibleMatch.SuspendLayout()
        Me.grpInvestigationResult.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpParticipantUnderInvestigation
        '
        Me.grpParticipantUnderInvestigation.Controls.Add(Me.lblParticipationDateValue)
        Me.grpParticipantUnderInvestigation.Controls.Add(Me.lblParticipationDate)
        Me.grpParticipantUnderInvestigation.Controls.Add(Me.lblServicesiteIdValue)
        Me.grpParticipantUnderInvestigation.Controls.Add(Me.lblClinic)
        Me.grpParticipantUnderInvestigation.Controls.Add(Me.lblAgencyValue)
        Me.grpParticipantUnderInvestigation.Controls.Add(Me.lblAgency)
        Me.grpParticipantUnderInvestigation.Controls.Add(Me.lblDateOfBirthValue)
        Me.grpParticipantUnderInvestigation.Controls.Add(Me.lblDateOfBirth)
        Me.grpParticipantUnderInvestigation.Controls.Add(Me.lblGender1Value)
        Me.grpParticipantUnderInvestigation.Controls.Add(Me.lblGender1)
        Me.grpParticipantUnderInvestigation.Controls.Add(Me.lblHouseHoldIdValue)
        Me.grpParticipantUnderInvestigation.Controls.Add(Me.lblHouseHoldId)
        Me.grpParticipantUnderInvestigation.Controls.Add(Me.lblNameValue)
        Me.grpParticipantUnderInvestigation.Controls.Add(Me.lblName)
        Me.grpParticipantUnderInvestigation.Controls.Add(Me.lblStateWicIdValue)
        Me.grpParticipantUnderInvestigation.Controls.Add(Me.lblStateWicId)
        Me.grpParticipantUnderInvestigation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpParticipantUnderInvestigation.Location = New System.Drawing.Point(8, 112)
        Me.grpParticipantUnderInvestigation.Name = "grpParticipantUnderInvestigation"
        Me.grpParticipantUnderInvestigation.Size = New System.Drawing.Size(384, 320)
        Me.grpParticipantUnderInvestigation.TabIndex = 3
        Me.grpParticipantUnderInvestigation.TabStop = False
        Me.grpParticipantUnderInvestigation.Text = "Partcipant Under Investigation"
        '
        'lblParticipationDateValue
        '
        Me.lblParticipationDateValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblParticipationDateValue.Location = New System.Drawing.Point(128, 256)
        Me.lblParticipationDateValue.Name = "lblParticipationDateValue"
        Me.lblParticipationDateValue.Size = New System.Drawing.Size(96, 23)
        Me.lblParticipationDateValue.TabIndex = 15
        Me.lblParticipationDateValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblParticipationDate
        '
        Me.lblParticipationDate.Location = New System.Drawing.Point(16, 256)
        Me.lblParticipationDate.Name = "lblParticipationDate"
        Me.lblParticipationDate.Size = New System.Drawing.Size(96, 23)
        Me.lblParticipationDate.TabIndex = 14
        Me.lblParticipationDate.Text = "Participation Date"
        Me.lblParticipationDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblServicesiteIdValue
        '
        Me.lblServicesiteIdValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblServicesiteIdValue.Location = New System.Drawing.Point(136, 224)
        Me.lblServicesiteIdValue.Name = "lblServicesiteIdValue"
        Me.lblServicesiteIdValue.Size = New System.Drawing.Size(240, 32)
        Me.lblServicesiteIdValue.TabIndex = 0
        '
        'lblClinic
        '
        Me.lblClinic.Location = New System.Drawing.Point(40, 224)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(72, 23)
        Me.lblClinic.TabIndex = 12
        Me.lblClinic.Text = "Clinic"
        Me.lblClinic.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAgencyValue
        '
        Me.lblAgencyValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAgencyValue.Location = New System.Drawing.Point(136, 192)
        Me.lblAgencyValue.Name = "lblAgencyValue"
        Me.lblAgencyValue.Size = New System.Drawing.Size(240, 32)
        Me.lblAgencyValue.TabIndex = 1
        '
        'lblAgency
        '
        Me.lblAgency.Location = New System.Drawing.Point(40, 192)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(72, 23)
        Me.lblAgency.TabIndex = 10
        Me.lblAgency.Text = "Agency"
        Me.lblAgency.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDateOfBirthValue
        '
        Me.lblDateOfBirthValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDateOfBirthValue.Location = New System.Drawing.Point(136, 160)
        Me.lblDateOfBirthValue.Name = "lblDateOfBirthValue"
        Me.lblDateOfBirthValue.Size = New System.Drawing.Size(120, 23)
        Me.lblDateOfBirthValue.TabIndex = 9
        Me.lblDateOfBirthValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateOfBirth
        '
        Me.lblDateOfBirth.Location = New System.Drawing.Point(40, 160)
        Me.lblDateOfBirth.Name = "lblDateOfBirth"
        Me.lblDateOfBirth.Size = New System.Drawing.Size(72, 23)
        Me.lblDateOfBirth.TabIndex = 8
        Me.lblDateOfBirth.Text = "Date Of Birth"
        Me.lblDateOfBirth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGender1Value
        '
        Me.lblGender1Value.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblGender1Value.Location = New System.Drawing.Point(136, 128)
        Me.lblGender1Value.Name = "lblGender1Value"
        Me.lblGender1Value.Size = New System.Drawing.Size(64, 23)
        Me.lblGender1Value.TabIndex = 7
        Me.lblGender1Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGender1
        '
        Me.lblGender1.Location = New System.Drawing.Point(40, 128)
        Me.lblGender1.Name = "lblGender1"
        Me.lblGender1.Size = New System.Drawing.Size(72, 23)
        Me.lblGender1.TabIndex = 6
        Me.lblGender1.Text = "Gender"
        Me.lblGender1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHouseHoldIdValue
        '
        Me.lblHouseHoldIdValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHouseHoldIdValue.Location = New System.Drawing.Point(136, 96)
        Me.lblHouseHoldIdValue.Name = "lblHouseHoldIdValue"
        Me.lblHouseHoldIdValue.Size = New System.Drawing.Size(112, 23)
        Me.lblHouseHoldIdValue.TabIndex = 5
        Me.lblHouseHoldIdValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHouseHoldId
        '
        Me.lblHouseHoldId.Location = New System.Drawing.Point(32, 96)
        Me.lblHouseHoldId.Name = "lblHouseHoldId"
        Me.lblHouseHoldId.Size = New System.Drawing.Size(80, 23)
        Me.lblHouseHoldId.TabIndex = 4
        Me.lblHouseHoldId.Text = "HouseHold ID"
        Me.lblHouseHoldId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNameValue
        '
        Me.lblNameValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblNameValue.Location = New System.Drawing.Point(136, 64)
        Me.lblNameValue.Name = "lblNameValue"
        Me.lblNameValue.Size = New System.Drawing.Size(200, 23)
        Me.lblNameValue.TabIndex = 3
        Me.lblNameValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(48, 64)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(64, 23)
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStateWicIdValue
        '
        Me.lblStateWicIdValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStateWicIdValue.Location = New System.Drawing.Point(136, 32)
        Me.lblStateWicIdValue.Name = "lblStateWicIdValue"
        Me.lblStateWicIdValue.Size = New System.Drawing.Size(112, 23)
        Me.lblStateWicIdValue.TabIndex = 1
        Me.lblStateWicIdValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStateWicId
        '
        Me.lblStateWicId.Location = New System.Drawing.Point(40, 32)
        Me.lblStateWicId.Name = "lblStateWicId"
        Me.lblStateWicId.Size = New System.Drawing.Size(72, 23)
        Me.lblStateWicId.TabIndex = 0
        Me.lblStateWicId.Text = "State WIC ID"
        Me.lblStateWicId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpPossibleMatch
        '
        Me.grpPossibleMatch.Controls.Add(Me.lblDateOfBirth2Value)
        Me.grpPossibleMatch.Controls.Add(Me.lblDateOfBirth2)
        Me.grpPossibleMatch.Controls.Add(Me.lblGender2Value)
        Me.grpPossibleMatch.Controls.Add(Me.lblGender2)
        Me.grpPossibleMatch.Controls.Add(Me.lblHouseHoldId2Value)
        Me.grpPossibleMatch.Controls.Add(Me.lblHouseHoldId2)
        Me.grpPossibleMatch.Controls.Add(Me.lblName2Value)
        Me.grpPossibleMatch.Controls.Add(Me.lblName2)
        Me.grpPossibleMatch.Controls.Add(Me.lblStateWicId2Value)
        Me.grpPossibleMatch.Controls.Add(Me.lblStateWicId2)
        Me.grpPossibleMatch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPossibleMatch.Location = New System.Drawing.Point(400, 112)
        Me.grpPossibleMatch.Name = "grpPossibleMatch"
        Me.grpPossibleMatch.Size = New System.Drawing.Size(288, 224)
        Me.grpPossibleMatch.TabIndex = 4
        Me.grpPossibleMatch.TabStop = False
        Me.grpPossibleMatch.Text = "Possible Match"
        '
        'lblDateOfBirth2Value
        '
        Me.lblDateOfBirth2Value.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDateOfBirth2Value.Location = New System.Drawing.Point(104, 160)
        Me.lblDateOfBirth2Value.Name = "lblDateOfBirth2Value"
        Me.lblDateOfBirth2Value.Size = New System.Drawing.Size(120, 23)
        Me.lblDateOfBirth2Value.TabIndex = 10
        Me.lblDateOfBirth2Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateOfBirth2
        '
        Me.lblDateOfBirth2.Location = New System.Drawing.Point(16, 160)
        Me.lblDateOfBirth2.Name = "lblDateOfBirth2"
        Me.lblDateOfBirth2.Size = New System.Drawing.Size(80, 23)
        Me.lblDateOfBirth2.TabIndex = 9
        Me.lblDateOfBirth2.Text = "Date Of Birth*"
        Me.lblDateOfBirth2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGender2Value
        '
        Me.lblGender2Value.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblGender2Value.Location = New System.Drawing.Point(104, 128)
        Me.lblGender2Value.Name = "lblGender2Value"
        Me.lblGender2Value.Size = New System.Drawing.Size(72, 24)
        Me.lblGender2Value.TabIndex = 8
        Me.lblGender2Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGender2
        '
        Me.lblGender2.Location = New System.Drawing.Point(24, 128)
        Me.lblGender2.Name = "lblGender2"
        Me.lblGender2.Size = New System.Drawing.Size(72, 23)
        Me.lblGender2.TabIndex = 7
        Me.lblGender2.Text = "Gender*"
        Me.lblGender2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHouseHoldId2Value
        '
        Me.lblHouseHoldId2Value.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHouseHoldId2Value.Location = New System.Drawing.Point(104, 96)
        Me.lblHouseHoldId2Value.Name = "lblHouseHoldId2Value"
        Me.lblHouseHoldId2Value.Size = New System.Drawing.Size(112, 23)
        Me.lblHouseHoldId2Value.TabIndex = 6
        Me.lblHouseHoldId2Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHouseHoldId2
        '
        Me.lblHouseHoldId2.Location = New System.Drawing.Point(8, 96)
        Me.lblHouseHoldId2.Name = "lblHouseHoldId2"
        Me.lblHouseHoldId2.Size = New System.Drawing.Size(88, 23)
        Me.lblHouseHoldId2.TabIndex = 5
        Me.lblHouseHoldId2.Text = "House Hold ID*"
        Me.lblHouseHoldId2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblName2Value
        '
        Me.lblName2Value.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblName2Value.Location = New System.Drawing.Point(104, 64)
        Me.lblName2Value.Name = "lblName2Value"
        Me.lblName2Value.Size = New System.Drawing.Size(168, 23)
        Me.lblName2Value.TabIndex = 4
        Me.lblName2Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName2
        '
        Me.lblName2.Location = New System.Drawing.Point(32, 64)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(64, 23)
        Me.lblName2.TabIndex = 3
        Me.lblName2.Text = "Name*"
        Me.lblName2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStateWicId2Value
        '
        Me.lblStateWicId2Value.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStateWicId2Value.Location = New System.Drawing.Point(104, 32)
        Me.lblStateWicId2Value.Name = "lblStateWicId2Value"
        Me.lblStateWicId2Value.Size = New System.Drawing.Size(104, 23)
        Me.lblStateWicId2Value.TabIndex = 2
        Me.lblStateWicId2Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStateWicId2
        '
        Me.lblStateWicId2.Location = New System.Drawing.Point(16, 32)
        Me.lblStateWicId2.Name = "lblStateWicId2"
        Me.lblStateWicId2.Size = New System.Drawing.Size(80, 23)
        Me.lblStateWicId2.TabIndex = 1
        Me.lblStateWicId2.Text = "State WIC ID*"
        Me.lblStateWicId2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpInvestigationResult
        '
        Me.grpInvestigationResult.Controls.Add(Me.lblInvestigationDateValue)
        Me.grpInvestigationResult.Controls.Add(Me.lblInvestigationDate)
        Me.grpInvestigationResult.Controls.Add(Me.lblInvestigationCode)
        Me.grpInvestigationResult.Controls.Add(Me.cboInvestigationCode)
        Me.grpInvestigationResult.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpInvestigationResult.Location = New System.Drawing.Point(8, 8)
        Me.grpInvestigationResult.Name = "grpInvestigationResult"
        Me.grpInvestigationResult.Size = New System.Drawing.Size(680, 96)
        Me.grpInvestigationResult.TabIndex = 0
        Me.grpInvestigationResult.TabStop = False
        Me.grpInvestigationResult.Text = "Investigation Result"
        '
        'lblInvestigationDateValue
        '
        Me.lblInvestigationDateValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblInvestigationDateValue.Location = New System.Drawing.Point(496, 40)
        Me.lblInvestigationDateValue.Name = "lblInvestigationDateValue"
        Me.lblInvestigationDateValue.TabIndex = 3
        '
        'lblInvestigationDate
        '
        Me.lblInvestigationDate.Location = New System.Drawing.Point(384, 40)
        Me.lblInvestigationDate.Name = "lblInvestigationDate"
        Me.lblInvestigationDate.Size = New System.Drawing.Size(96, 23)
        Me.lblInvestigationDate.TabIndex = 2
        Me.lblInvestigationDate.Text = "Investigation Date"
        '
        'lblInvestigationCode
        '
        Me.lblInvestigationCode.Location = New System.Drawing.Point(64, 40)
        Me.lblInvestigationCode.Name = "lblInvestigationCode"
        Me.lblInvestigationCode.Size = New System.Drawing.Size(104, 23)
        Me.lblInvestigationCode.TabIndex = 1
        Me.lblInvestigationCode.Text = "Investigation Code"
        '
        'cboInvestigationCode
        '
        Me.cboInvestigationCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInvestigationCode.Location = New System.Drawing.Point(184, 40)
        Me.cboInvestigationCode.Name = "cboInvestigationCode"
        Me.cboInvestigationCode.Size = New System.Drawing.Size(184, 21)
        Me.cboInvestigationCode.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(616, 424)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(528, 424)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'frmInvestigationResult
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(696, 461)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpInvestigationResult)
        Me.Controls.Add(Me.grpPossibleMatch)
        Me.Controls.Add(Me.grpParticipantUnderInvestigation)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "SO\Duplicate_Participant_Investigation_Edit_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInvestigationResult"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "Duplicate Participant Investigation Edit"
        Me.grpParticipantUnderInvestigation.ResumeLayout(False)
        Me.grpPossibleMatch.ResumeLayout(False)
        Me.grpInvestigationResult.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
