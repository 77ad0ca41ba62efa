<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExternalUpdateDiscrepancy
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlSingle As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblReplacementValueData As System.Windows.Forms.Label
    Friend WithEvents lblExistingValueData As System.Windows.Forms.Label
    Friend WithEvents lblDataInQuestionData As System.Windows.Forms.Label
    Friend WithEvents lblDataInQuestion As System.Windows.Forms.Label
    Friend WithEvents lblParticipantName As System.Windows.Forms.Label
    Friend WithEvents lblStateWicId As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblMsg1 As System.Windows.Forms.Label
    Friend WithEvents lblStateWicIdData As System.Windows.Forms.Label
    Friend WithEvents lblParticipantNameData As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents lblDCN As System.Windows.Forms.Label
    Friend WithEvents btnReject As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl2ndReplacement As System.Windows.Forms.Label
    Friend WithEvents lbl2ndExisting As System.Windows.Forms.Label
    Friend WithEvents lbl2ndData As System.Windows.Forms.Label
    Friend WithEvents lblExternalIDLabel As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlSingle = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblReplacementValueData = New System.Windows.Forms.Label
        Me.lblExistingValueData = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnAccept = New System.Windows.Forms.Button
        Me.lblDataInQuestionData = New System.Windows.Forms.Label
        Me.lblDataInQuestion = New System.Windows.Forms.Label
        Me.lblParticipantName = New System.Windows.Forms.Label
        Me.lblStateWicId = New System.Windows.Forms.Label
        Me.lblMessage = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblMsg1 = New System.Windows.Forms.Label
        Me.lblStateWicIdData = New System.Windows.Forms.Label
        Me.lblParticipantNameData = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblExternalIDLabel = New System.Windows.Forms.Label
        Me.lblDCN = New System.Windows.Forms.Label
        Me.btnReject = New System.Windows.Forms.Button
        Me.lbl2ndData = New System.Windows.Forms.Label
        Me.lbl2ndReplacement = New System.Windows.Forms.Label
        Me.lbl2ndExisting = New System.Windows.Forms.Label
        Me.pnlSingle.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSingle
        '
        Me.pnlSingle.Controls.Add(Me.Label4)
        Me.pnlSingle.Controls.Add(Me.Label3)
        Me.pnlSingle.Controls.Add(Me.lblReplacementValueData)
        Me.pnlSingle.Controls.Add(Me.lblExistingValueData)
        Me.pnlSingle.Location = New System.Drawing.Point(8, 104)
        Me.pnlSingle.Name = "pnlSingle"
        Me.pnlSingle.Size = New System.Drawing.Size(528, 89)
        Me.pnlSingle.TabIndex = 28
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 23)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "New Replacement Value"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 23)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "Existing Value"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblReplacementValueData
        '
        Me.lblReplacementValueData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblReplacementValueData.Location = New System.Drawing.Point(144, 48)
        Me.lblReplacementValueData.Name = "lblReplacementValueData"
        Me.lblReplacementValueData.Size = New System.Drawing.Size(192, 23)
        Me.lblReplacementValueData.TabIndex = 3
        Me.lblReplacementValueData.Text = "Secondary contact (at benefit pick-up)"
        Me.lblReplacementValueData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExistingValueData
        '
        Me.lblExistingValueData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblExistingValueData.Location = New System.Drawing.Point(144, 16)
        Me.lblExistingValueData.Name = "lblExistingValueData"
        Me.lblExistingValueData.Size = New System.Drawing.Size(192, 23)
        Me.lblExistingValueData.TabIndex = 2
        Me.lblExistingValueData.Text = "Primary Contact (at Cert., Re-cert.)"
        Me.lblExistingValueData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(464, 224)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 23)
        Me.btnCancel.TabIndex = 25
        Me.btnCancel.Text = "Cancel"
        '
        'btnAccept
        '
        Me.btnAccept.Location = New System.Drawing.Point(256, 224)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(96, 23)
        Me.btnAccept.TabIndex = 24
        Me.btnAccept.Text = "&Accept Update"
        '
        'lblDataInQuestionData
        '
        Me.lblDataInQuestionData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDataInQuestionData.Location = New System.Drawing.Point(152, 80)
        Me.lblDataInQuestionData.Name = "lblDataInQuestionData"
        Me.lblDataInQuestionData.Size = New System.Drawing.Size(192, 23)
        Me.lblDataInQuestionData.TabIndex = 21
        Me.lblDataInQuestionData.Text = "Education Contact Topic"
        '
        'lblDataInQuestion
        '
        Me.lblDataInQuestion.Location = New System.Drawing.Point(8, 80)
        Me.lblDataInQuestion.Name = "lblDataInQuestion"
        Me.lblDataInQuestion.Size = New System.Drawing.Size(88, 23)
        Me.lblDataInQuestion.TabIndex = 20
        Me.lblDataInQuestion.Text = "Data in Question"
        '
        'lblParticipantName
        '
        Me.lblParticipantName.Location = New System.Drawing.Point(216, 31)
        Me.lblParticipantName.Name = "lblParticipantName"
        Me.lblParticipantName.Size = New System.Drawing.Size(96, 23)
        Me.lblParticipantName.TabIndex = 19
        Me.lblParticipantName.Text = "Participant Name"
        '
        'lblStateWicId
        '
        Me.lblStateWicId.Location = New System.Drawing.Point(8, 31)
        Me.lblStateWicId.Name = "lblStateWicId"
        Me.lblStateWicId.Size = New System.Drawing.Size(128, 23)
        Me.lblStateWicId.TabIndex = 18
        Me.lblStateWicId.Text = "Participant State WIC ID"
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(8, 16)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(264, 23)
        Me.lblMessage.TabIndex = 17
        Me.lblMessage.Text = "Please select the data that you would like to keep."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(440, 23)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "A Difference has been detected between the existing value and the replacement val" & _
            "ue."
        '
        'lblMsg1
        '
        Me.lblMsg1.Location = New System.Drawing.Point(24, 200)
        Me.lblMsg1.Name = "lblMsg1"
        Me.lblMsg1.Size = New System.Drawing.Size(224, 23)
        Me.lblMsg1.TabIndex = 29
        Me.lblMsg1.Text = "Call the WIC help desk for assistance"
        Me.lblMsg1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStateWicIdData
        '
        Me.lblStateWicIdData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStateWicIdData.Location = New System.Drawing.Point(136, 31)
        Me.lblStateWicIdData.Name = "lblStateWicIdData"
        Me.lblStateWicIdData.Size = New System.Drawing.Size(56, 23)
        Me.lblStateWicIdData.TabIndex = 31
        Me.lblStateWicIdData.Text = "12345678"
        '
        'lblParticipantNameData
        '
        Me.lblParticipantNameData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblParticipantNameData.Location = New System.Drawing.Point(312, 31)
        Me.lblParticipantNameData.Name = "lblParticipantNameData"
        Me.lblParticipantNameData.Size = New System.Drawing.Size(224, 23)
        Me.lblParticipantNameData.TabIndex = 32
        Me.lblParticipantNameData.Text = "12345678"
        '
        'lblExternalIDLabel
        '
        Me.lblExternalIDLabel.Location = New System.Drawing.Point(8, 56)
        Me.lblExternalIDLabel.Name = "lblExternalIDLabel"
        Me.lblExternalIDLabel.Size = New System.Drawing.Size(128, 23)
        Me.lblExternalIDLabel.TabIndex = 33
        Me.lblExternalIDLabel.Text = "Participant DCN"
        '
        'lblDCN
        '
        Me.lblDCN.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDCN.Location = New System.Drawing.Point(136, 56)
        Me.lblDCN.Name = "lblDCN"
        Me.lblDCN.Size = New System.Drawing.Size(56, 23)
        Me.lblDCN.TabIndex = 34
        Me.lblDCN.Text = "12345678"
        '
        'btnReject
        '
        Me.btnReject.Location = New System.Drawing.Point(360, 224)
        Me.btnReject.Name = "btnReject"
        Me.btnReject.Size = New System.Drawing.Size(96, 23)
        Me.btnReject.TabIndex = 35
        Me.btnReject.Text = "&Reject Update"
        '
        'lbl2ndData
        '
        Me.lbl2ndData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbl2ndData.Location = New System.Drawing.Point(360, 80)
        Me.lbl2ndData.Name = "lbl2ndData"
        Me.lbl2ndData.Size = New System.Drawing.Size(160, 23)
        Me.lbl2ndData.TabIndex = 38
        Me.lbl2ndData.Text = "Gender"
        '
        'lbl2ndReplacement
        '
        Me.lbl2ndReplacement.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbl2ndReplacement.Location = New System.Drawing.Point(360, 152)
        Me.lbl2ndReplacement.Name = "lbl2ndReplacement"
        Me.lbl2ndReplacement.Size = New System.Drawing.Size(160, 23)
        Me.lbl2ndReplacement.TabIndex = 37
        Me.lbl2ndReplacement.Text = "F"
        Me.lbl2ndReplacement.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2ndExisting
        '
        Me.lbl2ndExisting.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbl2ndExisting.Location = New System.Drawing.Point(360, 120)
        Me.lbl2ndExisting.Name = "lbl2ndExisting"
        Me.lbl2ndExisting.Size = New System.Drawing.Size(160, 23)
        Me.lbl2ndExisting.TabIndex = 36
        Me.lbl2ndExisting.Text = "M"
        Me.lbl2ndExisting.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmExternalUpdateDiscrepancy
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(544, 254)
        Me.Controls.Add(Me.lbl2ndData)
        Me.Controls.Add(Me.lbl2ndReplacement)
        Me.Controls.Add(Me.lbl2ndExisting)
        Me.Controls.Add(Me.btnReject)
        Me.Controls.Add(Me.lblDCN)
        Me.Controls.Add(Me.lblExternalIDLabel)
        Me.Controls.Add(Me.lblParticipantNameData)
        Me.Controls.Add(Me.lblStateWicIdData)
        Me.Controls.Add(Me.lblMsg1)
        Me.Controls.Add(Me.pnlSingle)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAccept)
        Me.Controls.Add(Me.lblDataInQuestionData)
        Me.Controls.Add(Me.lblDataInQuestion)
        Me.Controls.Add(Me.lblParticipantName)
        Me.Controls.Add(Me.lblStateWicId)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.Label1)
        Me.HelpProvider1.SetHelpKeyword(Me, "WICMgmt\Data_Synchronization_Discrepancy_(Single_Value)_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "frmExternalUpdateDiscrepancy"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "External Update Discrepancy"
        Me.pnlSingle.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
