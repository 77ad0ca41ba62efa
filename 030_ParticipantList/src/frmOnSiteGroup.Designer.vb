Partial Class frmOnSiteGroup
    Inherits dralenia.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grpHouseholds = New WIC.Windows.Common.GroupBox(components)
        Me.dgMembersOnsite = New WIC.Windows.Common.DataGrid()
        Me.grpActions = New WIC.Windows.Common.GroupBox(components)
        Me.grpTopicResponse = New WIC.Windows.Common.GroupBox(components)
        Me.tlpStates = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoTopics = New System.Windows.Forms.RadioButton()
        Me.rdoClientRefused = New System.Windows.Forms.RadioButton()
        Me.rdoNoShow = New System.Windows.Forms.RadioButton()
        Me.PendingTerminationCheckBox = New System.Windows.Forms.CheckBox()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.chkMailingChecks = New System.Windows.Forms.CheckBox()
        Me.CtlAddressLabels = New WIC.Windows.Common.ctlAddressLabels()
        Me.chkIssueChecks = New System.Windows.Forms.CheckBox()
        Me.chkCreditGrpEduClass = New System.Windows.Forms.CheckBox()
        Me.grpTopics = New WIC.Windows.Common.GroupBox(components)
        Me.lstTopicDiscussed = New System.Windows.Forms.ListBox()
        Me.grpNoticeType = New System.Windows.Forms.GroupBox()
        Me.radPostcard = New System.Windows.Forms.RadioButton()
        Me.radLetter = New System.Windows.Forms.RadioButton()
        Me.lblType = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblStatusMsg = New System.Windows.Forms.Label()
        Me.grpHouseholds.SuspendLayout()
        CType(Me.dgMembersOnsite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpActions.SuspendLayout()
        Me.grpTopicResponse.SuspendLayout()
        Me.tlpStates.SuspendLayout()
        Me.grpTopics.SuspendLayout()
        Me.grpNoticeType.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpHouseholds
        '
        Me.grpHouseholds.Controls.Add(Me.dgMembersOnsite)
        Me.grpHouseholds.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHouseholds.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpHouseholds.Location = New System.Drawing.Point(16, 14)
        Me.grpHouseholds.Name = "grpHouseholds"
        Me.grpHouseholds.Size = New System.Drawing.Size(860, 250)
        Me.grpHouseholds.TabIndex = 0
        Me.grpHouseholds.TabStop = False
        Me.grpHouseholds.Tag = "MembersOnsite"
        Me.grpHouseholds.Text = "Household Members On-site"
        '
        'dgMembersOnsite
        '
        Me.dgMembersOnsite.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right
        Me.dgMembersOnsite.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgMembersOnsite.CaptionVisible = False
        Me.dgMembersOnsite.DataMember = ""
        Me.dgMembersOnsite.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgMembersOnsite.Location = New System.Drawing.Point(10, 19)
        Me.dgMembersOnsite.Mode = WIC.Windows.Common.SelectionMode.ClickSelect
        Me.dgMembersOnsite.Name = "dgMembersOnsite"
        Me.dgMembersOnsite.Size = New System.Drawing.Size(842, 217)
        Me.dgMembersOnsite.TabIndex = 0
        Me.dgMembersOnsite.Tag = ""
        '
        'grpActions
        '
        Me.grpActions.Controls.Add(Me.grpTopicResponse)
        Me.grpActions.Controls.Add(Me.PendingTerminationCheckBox)
        Me.grpActions.Controls.Add(Me.cboType)
        Me.grpActions.Controls.Add(Me.chkMailingChecks)
        Me.grpActions.Controls.Add(Me.CtlAddressLabels)
        Me.grpActions.Controls.Add(Me.chkIssueChecks)
        Me.grpActions.Controls.Add(Me.chkCreditGrpEduClass)
        Me.grpActions.Controls.Add(Me.grpTopics)
        Me.grpActions.Controls.Add(Me.grpNoticeType)
        Me.grpActions.Controls.Add(Me.lblType)
        Me.grpActions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpActions.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpActions.Location = New System.Drawing.Point(16, 272)
        Me.grpActions.Name = "grpActions"
        Me.grpActions.Size = New System.Drawing.Size(861, 328)
        Me.grpActions.TabIndex = 1
        Me.grpActions.TabStop = False
        Me.grpActions.Text = "Actions for Household"
        '
        'grpTopicResponse
        '
        Me.grpTopicResponse.Controls.Add(Me.tlpStates)
        Me.grpTopicResponse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpTopicResponse.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpTopicResponse.Location = New System.Drawing.Point(9, 88)
        Me.grpTopicResponse.Name = "grpTopicResponse"
        Me.grpTopicResponse.Size = New System.Drawing.Size(429, 47)
        Me.grpTopicResponse.TabIndex = 3
        Me.grpTopicResponse.TabStop = False
        Me.grpTopicResponse.Tag = "grpTopicResponse"
        Me.grpTopicResponse.Text = "Topic Response"
        '
        'tlpStates
        '
        Me.tlpStates.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right
        Me.tlpStates.ColumnCount = 5
        Me.tlpStates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpStates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 87.0!))
        Me.tlpStates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 124.0!))
        Me.tlpStates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 83.0!))
        Me.tlpStates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpStates.Controls.Add(Me.rdoTopics, 1, 0)
        Me.tlpStates.Controls.Add(Me.rdoClientRefused, 2, 0)
        Me.tlpStates.Controls.Add(Me.rdoNoShow, 3, 0)
        Me.tlpStates.Location = New System.Drawing.Point(6, 16)
        Me.tlpStates.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpStates.Name = "tlpStates"
        Me.tlpStates.RowCount = 1
        Me.tlpStates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpStates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpStates.Size = New System.Drawing.Size(416, 27)
        Me.tlpStates.TabIndex = 0
        '
        'rdoTopics
        '
        Me.rdoTopics.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdoTopics.AutoSize = True
        Me.rdoTopics.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rdoTopics.Location = New System.Drawing.Point(64, 5)
        Me.rdoTopics.Name = "rdoTopics"
        Me.rdoTopics.Size = New System.Drawing.Size(63, 17)
        Me.rdoTopics.TabIndex = 0
        Me.rdoTopics.TabStop = True
        Me.rdoTopics.Tag = "rdoTopics"
        Me.rdoTopics.Text = "Topic(s)"
        Me.rdoTopics.UseVisualStyleBackColor = True
        '
        'rdoClientRefused
        '
        Me.rdoClientRefused.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdoClientRefused.AutoSize = True
        Me.rdoClientRefused.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rdoClientRefused.Location = New System.Drawing.Point(151, 5)
        Me.rdoClientRefused.Name = "rdoClientRefused"
        Me.rdoClientRefused.Size = New System.Drawing.Size(94, 17)
        Me.rdoClientRefused.TabIndex = 1
        Me.rdoClientRefused.TabStop = True
        Me.rdoClientRefused.Tag = "rdoClientRefused"
        Me.rdoClientRefused.Text = "Client Refused"
        Me.rdoClientRefused.UseVisualStyleBackColor = True
        '
        'rdoNoShow
        '
        Me.rdoNoShow.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdoNoShow.AutoSize = True
        Me.rdoNoShow.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rdoNoShow.Location = New System.Drawing.Point(275, 5)
        Me.rdoNoShow.Name = "rdoNoShow"
        Me.rdoNoShow.Size = New System.Drawing.Size(69, 17)
        Me.rdoNoShow.TabIndex = 2
        Me.rdoNoShow.TabStop = True
        Me.rdoNoShow.Tag = "rdoNoShow"
        Me.rdoNoShow.Text = "No Show"
        Me.rdoNoShow.UseVisualStyleBackColor = True
        '
        'PendingTerminationCheckBox
        '
        Me.PendingTerminationCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PendingTerminationCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PendingTerminationCheckBox.Location = New System.Drawing.Point(458, 102)
        Me.PendingTerminationCheckBox.Name = "PendingTerminationCheckBox"
        Me.PendingTerminationCheckBox.Size = New System.Drawing.Size(171, 24)
        Me.PendingTerminationCheckBox.TabIndex = 7
        Me.PendingTerminationCheckBox.Text = "Generate Official Notification"
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Enabled = False
        Me.cboType.Location = New System.Drawing.Point(40, 51)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(259, 21)
        Me.cboType.TabIndex = 2
        Me.cboType.Tag = "ContactType"
        '
        'chkMailingChecks
        '
        Me.chkMailingChecks.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMailingChecks.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMailingChecks.Location = New System.Drawing.Point(596, 19)
        Me.chkMailingChecks.Name = "chkMailingChecks"
        Me.chkMailingChecks.Size = New System.Drawing.Size(104, 24)
        Me.chkMailingChecks.TabIndex = 6
        Me.chkMailingChecks.Text = "Mailing Benefits"
        '
        'CtlAddressLabels
        '
        Me.CtlAddressLabels.Cursor = System.Windows.Forms.Cursors.Default
        Me.CtlAddressLabels.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CtlAddressLabels.IsStartingLabelPosition = False
        Me.CtlAddressLabels.Location = New System.Drawing.Point(458, 141)
        Me.CtlAddressLabels.Mode = Nothing
        Me.CtlAddressLabels.Name = "CtlAddressLabels"
        Me.CtlAddressLabels.Size = New System.Drawing.Size(397, 180)
        Me.CtlAddressLabels.TabIndex = 9
        '
        'chkIssueChecks
        '
        Me.chkIssueChecks.Enabled = False
        Me.chkIssueChecks.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIssueChecks.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIssueChecks.Location = New System.Drawing.Point(458, 19)
        Me.chkIssueChecks.Name = "chkIssueChecks"
        Me.chkIssueChecks.Size = New System.Drawing.Size(104, 24)
        Me.chkIssueChecks.TabIndex = 5
        Me.chkIssueChecks.Text = "Issue Benefits"
        '
        'chkCreditGrpEduClass
        '
        Me.chkCreditGrpEduClass.Checked = True
        Me.chkCreditGrpEduClass.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCreditGrpEduClass.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCreditGrpEduClass.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCreditGrpEduClass.Location = New System.Drawing.Point(9, 19)
        Me.chkCreditGrpEduClass.Name = "chkCreditGrpEduClass"
        Me.chkCreditGrpEduClass.Size = New System.Drawing.Size(160, 24)
        Me.chkCreditGrpEduClass.TabIndex = 0
        Me.chkCreditGrpEduClass.Tag = "CreditGrpEduClass"
        Me.chkCreditGrpEduClass.Text = "Credit Group Education Class"
        '
        'grpTopics
        '
        Me.grpTopics.Controls.Add(Me.lstTopicDiscussed)
        Me.grpTopics.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpTopics.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpTopics.Location = New System.Drawing.Point(9, 151)
        Me.grpTopics.Name = "grpTopics"
        Me.grpTopics.Size = New System.Drawing.Size(429, 168)
        Me.grpTopics.TabIndex = 4
        Me.grpTopics.TabStop = False
        Me.grpTopics.Text = "Topic(s) Discussed"
        '
        'lstTopicDiscussed
        '
        Me.lstTopicDiscussed.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right
        Me.lstTopicDiscussed.Enabled = False
        Me.lstTopicDiscussed.Location = New System.Drawing.Point(13, 21)
        Me.lstTopicDiscussed.Name = "lstTopicDiscussed"
        Me.lstTopicDiscussed.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstTopicDiscussed.Size = New System.Drawing.Size(404, 134)
        Me.lstTopicDiscussed.TabIndex = 0
        Me.lstTopicDiscussed.Tag = "TopicDiscussed"
        '
        'grpNoticeType
        '
        Me.grpNoticeType.BackColor = System.Drawing.SystemColors.Control
        Me.grpNoticeType.Controls.Add(Me.radPostcard)
        Me.grpNoticeType.Controls.Add(Me.radLetter)
        Me.grpNoticeType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpNoticeType.Location = New System.Drawing.Point(683, 88)
        Me.grpNoticeType.Name = "grpNoticeType"
        Me.grpNoticeType.Size = New System.Drawing.Size(168, 47)
        Me.grpNoticeType.TabIndex = 8
        Me.grpNoticeType.TabStop = False
        Me.grpNoticeType.Tag = "NoticeType"
        Me.grpNoticeType.Text = "Notice Type"
        '
        'radPostcard
        '
        Me.radPostcard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radPostcard.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radPostcard.Location = New System.Drawing.Point(80, 16)
        Me.radPostcard.Name = "radPostcard"
        Me.radPostcard.Size = New System.Drawing.Size(72, 24)
        Me.radPostcard.TabIndex = 1
        Me.radPostcard.Text = "Postcard"
        '
        'radLetter
        '
        Me.radLetter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radLetter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radLetter.Location = New System.Drawing.Point(16, 16)
        Me.radLetter.Name = "radLetter"
        Me.radLetter.Size = New System.Drawing.Size(52, 24)
        Me.radLetter.TabIndex = 0
        Me.radLetter.Text = "Letter"
        '
        'lblType
        '
        Me.lblType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblType.Location = New System.Drawing.Point(6, 51)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(32, 23)
        Me.lblType.TabIndex = 1
        Me.lblType.Text = "Type"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(630, 608)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(718, 608)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(803, 608)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 4
        Me.btnApply.Text = "&Apply"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(26, 615)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(43, 13)
        Me.lblStatus.TabIndex = 5
        Me.lblStatus.Text = "Status: "
        '
        'lblStatusMsg
        '
        Me.lblStatusMsg.AutoSize = True
        Me.lblStatusMsg.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.lblStatusMsg.Location = New System.Drawing.Point(67, 615)
        Me.lblStatusMsg.Name = "lblStatusMsg"
        Me.lblStatusMsg.Size = New System.Drawing.Size(27, 13)
        Me.lblStatusMsg.TabIndex = 6
        Me.lblStatusMsg.Text = "Msg"
        '
        'frmOnSiteGroup
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(890, 640)
        Me.Controls.Add(Me.lblStatusMsg)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpActions)
        Me.Controls.Add(Me.grpHouseholds)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Work_with_On-site_Group_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOnSiteGroup"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpHouseholds.ResumeLayout(False)
        CType(Me.dgMembersOnsite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpActions.ResumeLayout(False)
        Me.grpTopicResponse.ResumeLayout(False)
        Me.tlpStates.ResumeLayout(False)
        Me.tlpStates.PerformLayout()
        Me.grpTopics.ResumeLayout(False)
        Me.grpNoticeType.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

#Region "Form Declarations"

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents chkCreditGrpEduClass As System.Windows.Forms.CheckBox
    Friend WithEvents chkIssueChecks As System.Windows.Forms.CheckBox
    Friend WithEvents grpHouseholds As WIC.Windows.Common.GroupBox
    Friend WithEvents grpActions As WIC.Windows.Common.GroupBox
    Friend WithEvents dgMembersOnsite As WIC.Windows.Common.DataGrid
    Friend WithEvents chkMailingChecks As System.Windows.Forms.CheckBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents grpTopics As WIC.Windows.Common.GroupBox
    Friend WithEvents lstTopicDiscussed As System.Windows.Forms.ListBox
    Friend WithEvents grpNoticeType As System.Windows.Forms.GroupBox
    Friend WithEvents radPostcard As System.Windows.Forms.RadioButton
    Friend WithEvents radLetter As System.Windows.Forms.RadioButton
    Friend WithEvents PendingTerminationCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CtlAddressLabels As WIC.Windows.Common.ctlAddressLabels
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblStatusMsg As System.Windows.Forms.Label
    Friend WithEvents grpTopicResponse As WIC.Windows.Common.GroupBox
    Friend WithEvents tlpStates As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents rdoTopics As System.Windows.Forms.RadioButton
    Friend WithEvents rdoClientRefused As System.Windows.Forms.RadioButton
    Friend WithEvents rdoNoShow As System.Windows.Forms.RadioButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

#End Region

End Class
