Partial Class frmSendLetters

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Friend WithEvents grpMailingLabels As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents chkPauseBeforePrintingMailingLabels As WIC.Windows.Common.CheckBoxControl
    Friend WithEvents cboLabelType As System.Windows.Forms.ComboBox
    Friend WithEvents lblLabelType As WIC.Windows.Common.LabelControl
    Friend WithEvents txtStartingLabel As System.Windows.Forms.TextBox
    Friend WithEvents lblStartingLabel As WIC.Windows.Common.LabelControl
    Friend WithEvents cboLabelPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents lblLabelPrinter As WIC.Windows.Common.LabelControl
    Friend WithEvents chkPrintMailingLabels As WIC.Windows.Common.CheckBoxControl
    Friend WithEvents grpRecipient As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents chkAllOwners As WIC.Windows.Common.CheckBoxControl
    Friend WithEvents chkStoreContact As WIC.Windows.Common.CheckBoxControl
    Friend WithEvents chkAuthorizedAgent As WIC.Windows.Common.CheckBoxControl
    Friend WithEvents grpAddress As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents chkPhysical As WIC.Windows.Common.CheckBoxControl
    Friend WithEvents chkMailing As WIC.Windows.Common.CheckBoxControl
    Friend WithEvents lblLetterType As WIC.Windows.Common.LabelControl
    Friend WithEvents lblLetterTypeData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnCancel = New WIC.Windows.Common.ButtonControl
        Me.btnOK = New WIC.Windows.Common.ButtonControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpMailingLabels = New WIC.Windows.Common.GroupBoxControl
        Me.chkPauseBeforePrintingMailingLabels = New WIC.Windows.Common.CheckBoxControl
        Me.cboLabelType = New System.Windows.Forms.ComboBox
        Me.lblLabelType = New WIC.Windows.Common.LabelControl
        Me.txtStartingLabel = New System.Windows.Forms.TextBox
        Me.lblStartingLabel = New WIC.Windows.Common.LabelControl
        Me.cboLabelPrinter = New System.Windows.Forms.ComboBox
        Me.lblLabelPrinter = New WIC.Windows.Common.LabelControl
        Me.chkPrintMailingLabels = New WIC.Windows.Common.CheckBoxControl
        Me.grpRecipient = New WIC.Windows.Common.GroupBoxControl
        Me.chkAllOwners = New WIC.Windows.Common.CheckBoxControl
        Me.chkStoreContact = New WIC.Windows.Common.CheckBoxControl
        Me.chkAuthorizedAgent = New WIC.Windows.Common.CheckBoxControl
        Me.grpAddress = New WIC.Windows.Common.GroupBoxControl
        Me.chkPhysical = New WIC.Windows.Common.CheckBoxControl
        Me.chkMailing = New WIC.Windows.Common.CheckBoxControl
        Me.lblLetterType = New WIC.Windows.Common.LabelControl
        Me.lblLetterTypeData = New WIC.Windows.Common.ValueLabelControl
        Me.grpMailingLabels.SuspendLayout()
        Me.grpRecipient.SuspendLayout()
        Me.grpAddress.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnCancel.Image = Nothing
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(308, 330)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnOK.Image = Nothing
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.Location = New System.Drawing.Point(224, 330)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpMailingLabels
        '
        Me.grpMailingLabels.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpMailingLabels.Controls.Add(Me.chkPauseBeforePrintingMailingLabels)
        Me.grpMailingLabels.Controls.Add(Me.cboLabelType)
        Me.grpMailingLabels.Controls.Add(Me.lblLabelType)
        Me.grpMailingLabels.Controls.Add(Me.txtStartingLabel)
        Me.grpMailingLabels.Controls.Add(Me.lblStartingLabel)
        Me.grpMailingLabels.Controls.Add(Me.cboLabelPrinter)
        Me.grpMailingLabels.Controls.Add(Me.lblLabelPrinter)
        Me.grpMailingLabels.Controls.Add(Me.chkPrintMailingLabels)
        Me.grpMailingLabels.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpMailingLabels.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpMailingLabels.Location = New System.Drawing.Point(12, 146)
        Me.grpMailingLabels.Name = "grpMailingLabels"
        Me.grpMailingLabels.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpMailingLabels.Size = New System.Drawing.Size(369, 171)
        Me.grpMailingLabels.TabIndex = 4
        Me.grpMailingLabels.Text = "Address Label(s)"
        '
        'chkPauseBeforePrintingMailingLabels
        '
        Me.chkPauseBeforePrintingMailingLabels.Enabled = False
        Me.chkPauseBeforePrintingMailingLabels.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.chkPauseBeforePrintingMailingLabels.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkPauseBeforePrintingMailingLabels.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkPauseBeforePrintingMailingLabels.Location = New System.Drawing.Point(10, 134)
        Me.chkPauseBeforePrintingMailingLabels.Name = "chkPauseBeforePrintingMailingLabels"
        Me.chkPauseBeforePrintingMailingLabels.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPauseBeforePrintingMailingLabels.Size = New System.Drawing.Size(208, 24)
        Me.chkPauseBeforePrintingMailingLabels.TabIndex = 5
        Me.chkPauseBeforePrintingMailingLabels.Tag = "Pause"
        Me.chkPauseBeforePrintingMailingLabels.Text = "Pause Before Generating Label(s)"
        Me.chkPauseBeforePrintingMailingLabels.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboLabelType
        '
        Me.cboLabelType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboLabelType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLabelType.Enabled = False
        Me.cboLabelType.Location = New System.Drawing.Point(139, 78)
        Me.cboLabelType.Name = "cboLabelType"
        Me.cboLabelType.Size = New System.Drawing.Size(169, 21)
        Me.cboLabelType.TabIndex = 3
        Me.cboLabelType.Tag = "LabelType"
        '
        'lblLabelType
        '
        Me.lblLabelType.Enabled = False
        Me.lblLabelType.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblLabelType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLabelType.Location = New System.Drawing.Point(6, 79)
        Me.lblLabelType.Name = "lblLabelType"
        Me.lblLabelType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLabelType.Size = New System.Drawing.Size(128, 20)
        Me.lblLabelType.TabIndex = 5
        Me.lblLabelType.Text = "Label Type"
        Me.lblLabelType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStartingLabel
        '
        Me.txtStartingLabel.Enabled = False
        Me.txtStartingLabel.Location = New System.Drawing.Point(139, 108)
        Me.txtStartingLabel.MaxLength = 2
        Me.txtStartingLabel.Name = "txtStartingLabel"
        Me.txtStartingLabel.Size = New System.Drawing.Size(30, 20)
        Me.txtStartingLabel.TabIndex = 3
        Me.txtStartingLabel.Tag = "StartingLabel"
        '
        'lblStartingLabel
        '
        Me.lblStartingLabel.Enabled = False
        Me.lblStartingLabel.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblStartingLabel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblStartingLabel.Location = New System.Drawing.Point(6, 108)
        Me.lblStartingLabel.Name = "lblStartingLabel"
        Me.lblStartingLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStartingLabel.Size = New System.Drawing.Size(128, 20)
        Me.lblStartingLabel.TabIndex = 3
        Me.lblStartingLabel.Text = "Starting Label Position"
        Me.lblStartingLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboLabelPrinter
        '
        Me.cboLabelPrinter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboLabelPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLabelPrinter.Enabled = False
        Me.cboLabelPrinter.Location = New System.Drawing.Point(139, 48)
        Me.cboLabelPrinter.Name = "cboLabelPrinter"
        Me.cboLabelPrinter.Size = New System.Drawing.Size(218, 21)
        Me.cboLabelPrinter.TabIndex = 2
        Me.cboLabelPrinter.Tag = "LabelPrinter"
        '
        'lblLabelPrinter
        '
        Me.lblLabelPrinter.Enabled = False
        Me.lblLabelPrinter.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblLabelPrinter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLabelPrinter.Location = New System.Drawing.Point(6, 49)
        Me.lblLabelPrinter.Name = "lblLabelPrinter"
        Me.lblLabelPrinter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLabelPrinter.Size = New System.Drawing.Size(128, 20)
        Me.lblLabelPrinter.TabIndex = 1
        Me.lblLabelPrinter.Text = "Address Label Printer"
        Me.lblLabelPrinter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkPrintMailingLabels
        '
        Me.chkPrintMailingLabels.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.chkPrintMailingLabels.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkPrintMailingLabels.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkPrintMailingLabels.Location = New System.Drawing.Point(10, 20)
        Me.chkPrintMailingLabels.Name = "chkPrintMailingLabels"
        Me.chkPrintMailingLabels.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPrintMailingLabels.Size = New System.Drawing.Size(208, 24)
        Me.chkPrintMailingLabels.TabIndex = 1
        Me.chkPrintMailingLabels.Tag = "PrintMailing"
        Me.chkPrintMailingLabels.Text = "Print Address Label(s)"
        Me.chkPrintMailingLabels.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpRecipient
        '
        Me.grpRecipient.Controls.Add(Me.chkAllOwners)
        Me.grpRecipient.Controls.Add(Me.chkStoreContact)
        Me.grpRecipient.Controls.Add(Me.chkAuthorizedAgent)
        Me.grpRecipient.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpRecipient.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpRecipient.Location = New System.Drawing.Point(13, 37)
        Me.grpRecipient.Name = "grpRecipient"
        Me.grpRecipient.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpRecipient.Size = New System.Drawing.Size(148, 104)
        Me.grpRecipient.TabIndex = 2
        Me.grpRecipient.Tag = "Recipient"
        Me.grpRecipient.Text = "Recipient(s)"
        '
        'chkAllOwners
        '
        Me.chkAllOwners.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.chkAllOwners.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkAllOwners.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkAllOwners.Location = New System.Drawing.Point(20, 68)
        Me.chkAllOwners.Name = "chkAllOwners"
        Me.chkAllOwners.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAllOwners.Size = New System.Drawing.Size(112, 20)
        Me.chkAllOwners.TabIndex = 3
        Me.chkAllOwners.Tag = "AllOwners"
        Me.chkAllOwners.Text = "All Owners"
        Me.chkAllOwners.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkStoreContact
        '
        Me.chkStoreContact.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.chkStoreContact.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkStoreContact.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkStoreContact.Location = New System.Drawing.Point(20, 44)
        Me.chkStoreContact.Name = "chkStoreContact"
        Me.chkStoreContact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkStoreContact.Size = New System.Drawing.Size(112, 20)
        Me.chkStoreContact.TabIndex = 2
        Me.chkStoreContact.Tag = "StoreContact"
        Me.chkStoreContact.Text = "Store Contact"
        Me.chkStoreContact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkAuthorizedAgent
        '
        Me.chkAuthorizedAgent.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.chkAuthorizedAgent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkAuthorizedAgent.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkAuthorizedAgent.Location = New System.Drawing.Point(20, 20)
        Me.chkAuthorizedAgent.Name = "chkAuthorizedAgent"
        Me.chkAuthorizedAgent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAuthorizedAgent.Size = New System.Drawing.Size(112, 20)
        Me.chkAuthorizedAgent.TabIndex = 1
        Me.chkAuthorizedAgent.Tag = "AuthorizedAgent"
        Me.chkAuthorizedAgent.Text = "Authorized Agent"
        Me.chkAuthorizedAgent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpAddress
        '
        Me.grpAddress.Controls.Add(Me.chkPhysical)
        Me.grpAddress.Controls.Add(Me.chkMailing)
        Me.grpAddress.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpAddress.Location = New System.Drawing.Point(172, 37)
        Me.grpAddress.Name = "grpAddress"
        Me.grpAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpAddress.Size = New System.Drawing.Size(148, 104)
        Me.grpAddress.TabIndex = 3
        Me.grpAddress.Tag = "Address"
        Me.grpAddress.Text = "Address(es)"
        '
        'chkPhysical
        '
        Me.chkPhysical.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.chkPhysical.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkPhysical.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkPhysical.Location = New System.Drawing.Point(20, 44)
        Me.chkPhysical.Name = "chkPhysical"
        Me.chkPhysical.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPhysical.Size = New System.Drawing.Size(68, 20)
        Me.chkPhysical.TabIndex = 2
        Me.chkPhysical.Tag = "Physical"
        Me.chkPhysical.Text = "Physical"
        Me.chkPhysical.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkMailing
        '
        Me.chkMailing.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.chkMailing.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkMailing.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkMailing.Location = New System.Drawing.Point(20, 20)
        Me.chkMailing.Name = "chkMailing"
        Me.chkMailing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMailing.Size = New System.Drawing.Size(68, 20)
        Me.chkMailing.TabIndex = 1
        Me.chkMailing.Tag = "Mailing"
        Me.chkMailing.Text = "Mailing"
        Me.chkMailing.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLetterType
        '
        Me.lblLetterType.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblLetterType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLetterType.Location = New System.Drawing.Point(6, 13)
        Me.lblLetterType.Name = "lblLetterType"
        Me.lblLetterType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLetterType.Size = New System.Drawing.Size(74, 14)
        Me.lblLetterType.TabIndex = 0
        Me.lblLetterType.Text = "Letter Type"
        Me.lblLetterType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLetterTypeData
        '
        Me.lblLetterTypeData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLetterTypeData.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblLetterTypeData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLetterTypeData.Location = New System.Drawing.Point(85, 13)
        Me.lblLetterTypeData.Name = "lblLetterTypeData"
        Me.lblLetterTypeData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLetterTypeData.Size = New System.Drawing.Size(287, 14)
        Me.lblLetterTypeData.TabIndex = 1
        Me.lblLetterTypeData.Text = "VendorLetterType"
        Me.lblLetterTypeData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmSendLetters
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(392, 366)
        Me.Controls.Add(Me.lblLetterTypeData)
        Me.Controls.Add(Me.lblLetterType)
        Me.Controls.Add(Me.grpRecipient)
        Me.Controls.Add(Me.grpAddress)
        Me.Controls.Add(Me.grpMailingLabels)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Send_Letter_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(400, 400)
        Me.Name = "frmSendLetters"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Send Letter"
        Me.grpMailingLabels.ResumeLayout(False)
        Me.grpMailingLabels.PerformLayout()
        Me.grpRecipient.ResumeLayout(False)
        Me.grpAddress.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
