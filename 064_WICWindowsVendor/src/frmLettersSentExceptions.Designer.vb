<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmLettersSentExceptions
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
        Me.grpExceptions = New WIC.Windows.Common.GroupBoxControl
        Me.dgvExceptionLog = New WIC.Windows.Common.EditableDataGridView
        Me.grpExceptionsDetails = New WIC.Windows.Common.GroupBoxControl
        Me.lblRecipientData = New WIC.Windows.Common.ValueLabelControl
        Me.lblRecipient = New WIC.Windows.Common.LabelControl
        Me.lblCommunicationOptionData = New WIC.Windows.Common.ValueLabelControl
        Me.lblCommunicationOption = New WIC.Windows.Common.LabelControl
        Me.lblExceptionMessageData = New WIC.Windows.Common.ValueLabelControl
        Me.lblExceptionMessage = New WIC.Windows.Common.LabelControl
        Me.lblExceptionIDData = New WIC.Windows.Common.ValueLabelControl
        Me.lblExceptionID = New WIC.Windows.Common.LabelControl
        Me.lblRunIDData = New WIC.Windows.Common.ValueLabelControl
        Me.lblRunID = New WIC.Windows.Common.LabelControl
        Me.lblNameData = New WIC.Windows.Common.ValueLabelControl
        Me.lblName = New WIC.Windows.Common.LabelControl
        Me.lblIDData = New WIC.Windows.Common.ValueLabelControl
        Me.lblID = New WIC.Windows.Common.LabelControl
        Me.btnSaveForRestart = New WIC.Windows.Common.ButtonControl
        Me.btnSaveForHelpDesk = New WIC.Windows.Common.ButtonControl
        Me.btnCopyToClipboard = New WIC.Windows.Common.ButtonControl
        Me.btnCancel = New WIC.Windows.Common.ButtonControl
        Me.btnSelectAll = New WIC.Windows.Common.ButtonControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpExceptions.SuspendLayout()
        CType(Me.dgvExceptionLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpExceptionsDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpExceptions
        '
        Me.grpExceptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpExceptions.Controls.Add(Me.dgvExceptionLog)
        Me.grpExceptions.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpExceptions.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpExceptions.Location = New System.Drawing.Point(13, 12)
        Me.grpExceptions.Name = "grpExceptions"
        Me.grpExceptions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpExceptions.Size = New System.Drawing.Size(592, 217)
        Me.grpExceptions.TabIndex = 1
        Me.grpExceptions.Text = "Exception Log"
        '
        'dgvExceptionLog
        '
        Me.dgvExceptionLog.AllowUserToAddRows = False
        Me.dgvExceptionLog.AllowUserToResizeColumns = True
        Me.dgvExceptionLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvExceptionLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvExceptionLog.EditColor = System.Drawing.SystemColors.Window
        Me.dgvExceptionLog.Location = New System.Drawing.Point(16, 22)
        Me.dgvExceptionLog.MultiSelect = True
        Me.dgvExceptionLog.Name = "dgvExceptionLog"
        Me.dgvExceptionLog.NonEditColor = System.Drawing.SystemColors.Window
        Me.dgvExceptionLog.ReadOnly = True
        Me.dgvExceptionLog.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvExceptionLog.Size = New System.Drawing.Size(561, 178)
        Me.dgvExceptionLog.SuppressDataErrors = False
        Me.dgvExceptionLog.TabIndex = 0
        Me.dgvExceptionLog.Tag = "Exception Log"
        '
        'grpExceptionsDetails
        '
        Me.grpExceptionsDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpExceptionsDetails.Controls.Add(Me.lblRecipientData)
        Me.grpExceptionsDetails.Controls.Add(Me.lblRecipient)
        Me.grpExceptionsDetails.Controls.Add(Me.lblCommunicationOptionData)
        Me.grpExceptionsDetails.Controls.Add(Me.lblCommunicationOption)
        Me.grpExceptionsDetails.Controls.Add(Me.lblExceptionMessageData)
        Me.grpExceptionsDetails.Controls.Add(Me.lblExceptionMessage)
        Me.grpExceptionsDetails.Controls.Add(Me.lblExceptionIDData)
        Me.grpExceptionsDetails.Controls.Add(Me.lblExceptionID)
        Me.grpExceptionsDetails.Controls.Add(Me.lblRunIDData)
        Me.grpExceptionsDetails.Controls.Add(Me.lblRunID)
        Me.grpExceptionsDetails.Controls.Add(Me.lblNameData)
        Me.grpExceptionsDetails.Controls.Add(Me.lblName)
        Me.grpExceptionsDetails.Controls.Add(Me.lblIDData)
        Me.grpExceptionsDetails.Controls.Add(Me.lblID)
        Me.grpExceptionsDetails.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpExceptionsDetails.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpExceptionsDetails.Location = New System.Drawing.Point(13, 235)
        Me.grpExceptionsDetails.Name = "grpExceptionsDetails"
        Me.grpExceptionsDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpExceptionsDetails.Size = New System.Drawing.Size(592, 240)
        Me.grpExceptionsDetails.TabIndex = 2
        Me.grpExceptionsDetails.Text = "Exceptions Details"
        '
        'lblRecipientData
        '
        Me.lblRecipientData.BackColor = System.Drawing.SystemColors.Control
        Me.lblRecipientData.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblRecipientData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblRecipientData.Location = New System.Drawing.Point(150, 170)
        Me.lblRecipientData.Name = "lblRecipientData"
        Me.lblRecipientData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRecipientData.Size = New System.Drawing.Size(427, 59)
        Me.lblRecipientData.TabIndex = 14
        Me.lblRecipientData.Text = "?"
        Me.lblRecipientData.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'lblRecipient
        '
        Me.lblRecipient.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblRecipient.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRecipient.Location = New System.Drawing.Point(19, 170)
        Me.lblRecipient.Name = "lblRecipient"
        Me.lblRecipient.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRecipient.Size = New System.Drawing.Size(119, 13)
        Me.lblRecipient.TabIndex = 13
        Me.lblRecipient.Text = "Recipient"
        Me.lblRecipient.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCommunicationOptionData
        '
        Me.lblCommunicationOptionData.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblCommunicationOptionData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCommunicationOptionData.Location = New System.Drawing.Point(346, 115)
        Me.lblCommunicationOptionData.Name = "lblCommunicationOptionData"
        Me.lblCommunicationOptionData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCommunicationOptionData.Size = New System.Drawing.Size(228, 13)
        Me.lblCommunicationOptionData.TabIndex = 12
        Me.lblCommunicationOptionData.Text = "?"
        Me.lblCommunicationOptionData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCommunicationOption
        '
        Me.lblCommunicationOption.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblCommunicationOption.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCommunicationOption.Location = New System.Drawing.Point(216, 116)
        Me.lblCommunicationOption.Name = "lblCommunicationOption"
        Me.lblCommunicationOption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCommunicationOption.Size = New System.Drawing.Size(119, 13)
        Me.lblCommunicationOption.TabIndex = 11
        Me.lblCommunicationOption.Text = "Communication Option"
        Me.lblCommunicationOption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblExceptionMessageData
        '
        Me.lblExceptionMessageData.BackColor = System.Drawing.SystemColors.Control
        Me.lblExceptionMessageData.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblExceptionMessageData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblExceptionMessageData.Location = New System.Drawing.Point(148, 51)
        Me.lblExceptionMessageData.Name = "lblExceptionMessageData"
        Me.lblExceptionMessageData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExceptionMessageData.Size = New System.Drawing.Size(426, 61)
        Me.lblExceptionMessageData.TabIndex = 6
        Me.lblExceptionMessageData.Text = "?"
        Me.lblExceptionMessageData.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'lblExceptionMessage
        '
        Me.lblExceptionMessage.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblExceptionMessage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblExceptionMessage.Location = New System.Drawing.Point(16, 51)
        Me.lblExceptionMessage.Name = "lblExceptionMessage"
        Me.lblExceptionMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExceptionMessage.Size = New System.Drawing.Size(124, 13)
        Me.lblExceptionMessage.TabIndex = 5
        Me.lblExceptionMessage.Text = "Reference Message"
        Me.lblExceptionMessage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblExceptionIDData
        '
        Me.lblExceptionIDData.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblExceptionIDData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblExceptionIDData.Location = New System.Drawing.Point(347, 27)
        Me.lblExceptionIDData.Name = "lblExceptionIDData"
        Me.lblExceptionIDData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExceptionIDData.Size = New System.Drawing.Size(230, 13)
        Me.lblExceptionIDData.TabIndex = 4
        Me.lblExceptionIDData.Text = "?"
        Me.lblExceptionIDData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExceptionID
        '
        Me.lblExceptionID.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblExceptionID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblExceptionID.Location = New System.Drawing.Point(215, 27)
        Me.lblExceptionID.Name = "lblExceptionID"
        Me.lblExceptionID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExceptionID.Size = New System.Drawing.Size(119, 13)
        Me.lblExceptionID.TabIndex = 3
        Me.lblExceptionID.Text = "Exception ID"
        Me.lblExceptionID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRunIDData
        '
        Me.lblRunIDData.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblRunIDData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblRunIDData.Location = New System.Drawing.Point(148, 27)
        Me.lblRunIDData.Name = "lblRunIDData"
        Me.lblRunIDData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRunIDData.Size = New System.Drawing.Size(113, 13)
        Me.lblRunIDData.TabIndex = 2
        Me.lblRunIDData.Text = "?"
        Me.lblRunIDData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRunID
        '
        Me.lblRunID.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblRunID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRunID.Location = New System.Drawing.Point(37, 28)
        Me.lblRunID.Name = "lblRunID"
        Me.lblRunID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRunID.Size = New System.Drawing.Size(102, 13)
        Me.lblRunID.TabIndex = 1
        Me.lblRunID.Text = "Run ID"
        Me.lblRunID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNameData
        '
        Me.lblNameData.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblNameData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblNameData.Location = New System.Drawing.Point(150, 145)
        Me.lblNameData.Name = "lblNameData"
        Me.lblNameData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNameData.Size = New System.Drawing.Size(427, 13)
        Me.lblNameData.TabIndex = 10
        Me.lblNameData.Text = "?"
        Me.lblNameData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName
        '
        Me.lblName.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblName.Location = New System.Drawing.Point(6, 145)
        Me.lblName.Name = "lblName"
        Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName.Size = New System.Drawing.Size(132, 13)
        Me.lblName.TabIndex = 9
        Me.lblName.Text = "Corporate Parent Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIDData
        '
        Me.lblIDData.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblIDData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblIDData.Location = New System.Drawing.Point(150, 118)
        Me.lblIDData.Name = "lblIDData"
        Me.lblIDData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIDData.Size = New System.Drawing.Size(60, 13)
        Me.lblIDData.TabIndex = 8
        Me.lblIDData.Text = "?"
        Me.lblIDData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblID
        '
        Me.lblID.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblID.Location = New System.Drawing.Point(24, 118)
        Me.lblID.Name = "lblID"
        Me.lblID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblID.Size = New System.Drawing.Size(116, 13)
        Me.lblID.TabIndex = 7
        Me.lblID.Text = "Corporate Parent ID"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSaveForRestart
        '
        Me.btnSaveForRestart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveForRestart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveForRestart.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnSaveForRestart.Image = Nothing
        Me.btnSaveForRestart.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSaveForRestart.Location = New System.Drawing.Point(93, 489)
        Me.btnSaveForRestart.Name = "btnSaveForRestart"
        Me.btnSaveForRestart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSaveForRestart.Size = New System.Drawing.Size(114, 23)
        Me.btnSaveForRestart.TabIndex = 4
        Me.btnSaveForRestart.Text = "Save for &Restart..."
        Me.btnSaveForRestart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSaveForHelpDesk
        '
        Me.btnSaveForHelpDesk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveForHelpDesk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveForHelpDesk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnSaveForHelpDesk.Image = Nothing
        Me.btnSaveForHelpDesk.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSaveForHelpDesk.Location = New System.Drawing.Point(213, 489)
        Me.btnSaveForHelpDesk.Name = "btnSaveForHelpDesk"
        Me.btnSaveForHelpDesk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSaveForHelpDesk.Size = New System.Drawing.Size(131, 23)
        Me.btnSaveForHelpDesk.TabIndex = 5
        Me.btnSaveForHelpDesk.Text = "Save for &Help Desk..."
        Me.btnSaveForHelpDesk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCopyToClipboard
        '
        Me.btnCopyToClipboard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCopyToClipboard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCopyToClipboard.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnCopyToClipboard.Image = Nothing
        Me.btnCopyToClipboard.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCopyToClipboard.Location = New System.Drawing.Point(351, 489)
        Me.btnCopyToClipboard.Name = "btnCopyToClipboard"
        Me.btnCopyToClipboard.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCopyToClipboard.Size = New System.Drawing.Size(114, 23)
        Me.btnCopyToClipboard.TabIndex = 6
        Me.btnCopyToClipboard.Text = "Copy to &Clipboard"
        Me.btnCopyToClipboard.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnCancel.Image = Nothing
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(530, 489)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Close"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelectAll.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnSelectAll.Image = Nothing
        Me.btnSelectAll.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSelectAll.Location = New System.Drawing.Point(12, 489)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSelectAll.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectAll.TabIndex = 3
        Me.btnSelectAll.Text = "Select &All"
        Me.btnSelectAll.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmLettersSentExceptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(619, 527)
        Me.Controls.Add(Me.btnSelectAll)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnCopyToClipboard)
        Me.Controls.Add(Me.btnSaveForHelpDesk)
        Me.Controls.Add(Me.btnSaveForRestart)
        Me.Controls.Add(Me.grpExceptionsDetails)
        Me.Controls.Add(Me.grpExceptions)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLettersSentExceptions"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmLettersSentExceptions"
        Me.grpExceptions.ResumeLayout(False)
        CType(Me.dgvExceptionLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpExceptionsDetails.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpExceptions As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents grpExceptionsDetails As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents btnSaveForRestart As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnSaveForHelpDesk As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnCopyToClipboard As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    Friend WithEvents dgvExceptionLog As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents btnSelectAll As WIC.Windows.Common.ButtonControl
    Friend WithEvents lblIDData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblID As WIC.Windows.Common.LabelControl
    Friend WithEvents lblNameData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblName As WIC.Windows.Common.LabelControl
    Friend WithEvents lblExceptionIDData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblExceptionID As WIC.Windows.Common.LabelControl
    Friend WithEvents lblRunIDData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblRunID As WIC.Windows.Common.LabelControl
    Friend WithEvents lblExceptionMessageData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblExceptionMessage As WIC.Windows.Common.LabelControl
    Friend WithEvents lblRecipientData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblRecipient As WIC.Windows.Common.LabelControl
    Friend WithEvents lblCommunicationOptionData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblCommunicationOption As WIC.Windows.Common.LabelControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
