Imports WIC.Windows.Vendor
Namespace Global.WIC.Windows.Vendor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmLettersSentSummary
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form is ovderiding dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblLetterValue As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblLettersPrinted As WIC.Windows.Common.LabelControl
    Friend WithEvents lblLettersPrintedValue As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblLabelsPrintedValue As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblEmailsSentValue As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblFaxesSentValue As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblLabelsPrinted As WIC.Windows.Common.LabelControl
    Friend WithEvents lblEmailsSent As WIC.Windows.Common.LabelControl
    Friend WithEvents lblLetter As WIC.Windows.Common.LabelControl
    Friend WithEvents lblFaxesSent As WIC.Windows.Common.LabelControl
    Friend WithEvents lblEventsRecorded As WIC.Windows.Common.LabelControl
    Friend WithEvents lblEventsRecordedValue As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblRecipient As WIC.Windows.Common.LabelControl
    Friend WithEvents lblRecipientsValue As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblSummary As WIC.Windows.Common.LabelControl
    Friend WithEvents lbExceptionsRecordedValue As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblExceptionsRecorded As WIC.Windows.Common.LabelControl
    Friend WithEvents btnExceptionDetails As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblRecipientsValue = New WIC.Windows.Common.ValueLabelControl
        Me.lblLetterValue = New WIC.Windows.Common.ValueLabelControl
        Me.lblLettersPrinted = New WIC.Windows.Common.LabelControl
        Me.lblLettersPrintedValue = New WIC.Windows.Common.ValueLabelControl
        Me.lblLabelsPrintedValue = New WIC.Windows.Common.ValueLabelControl
        Me.lblEmailsSentValue = New WIC.Windows.Common.ValueLabelControl
        Me.lblFaxesSentValue = New WIC.Windows.Common.ValueLabelControl
        Me.lblLabelsPrinted = New WIC.Windows.Common.LabelControl
        Me.lblEmailsSent = New WIC.Windows.Common.LabelControl
        Me.lblLetter = New WIC.Windows.Common.LabelControl
        Me.lblFaxesSent = New WIC.Windows.Common.LabelControl
        Me.lblEventsRecorded = New WIC.Windows.Common.LabelControl
        Me.lblEventsRecordedValue = New WIC.Windows.Common.ValueLabelControl
        Me.lblRecipient = New WIC.Windows.Common.LabelControl
        Me.lblSummary = New WIC.Windows.Common.LabelControl
        Me.lbExceptionsRecordedValue = New WIC.Windows.Common.ValueLabelControl
        Me.lblExceptionsRecorded = New WIC.Windows.Common.LabelControl
        Me.btnExceptionDetails = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(187, 289)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "Close"
        '
        'lblRecipientsValue
        '
        Me.lblRecipientsValue.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblRecipientsValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.HelpProvider1.SetHelpNavigator(Me.lblRecipientsValue, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.lblRecipientsValue.Location = New System.Drawing.Point(76, 64)
        Me.lblRecipientsValue.Name = "lblRecipientsValue"
        Me.lblRecipientsValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.lblRecipientsValue, True)
        Me.lblRecipientsValue.Size = New System.Drawing.Size(215, 14)
        Me.lblRecipientsValue.TabIndex = 5
        Me.lblRecipientsValue.Text = "Label2"
        Me.lblRecipientsValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLetterValue
        '
        Me.lblLetterValue.BackColor = System.Drawing.SystemColors.Control
        Me.lblLetterValue.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblLetterValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLetterValue.Location = New System.Drawing.Point(76, 40)
        Me.lblLetterValue.Name = "lblLetterValue"
        Me.lblLetterValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLetterValue.Size = New System.Drawing.Size(215, 14)
        Me.lblLetterValue.TabIndex = 3
        Me.lblLetterValue.Text = "Label1"
        Me.lblLetterValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLettersPrinted
        '
        Me.lblLettersPrinted.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblLettersPrinted.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLettersPrinted.Location = New System.Drawing.Point(36, 104)
        Me.lblLettersPrinted.Name = "lblLettersPrinted"
        Me.lblLettersPrinted.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLettersPrinted.Size = New System.Drawing.Size(117, 14)
        Me.lblLettersPrinted.TabIndex = 6
        Me.lblLettersPrinted.Text = "Letters Printed"
        Me.lblLettersPrinted.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLettersPrintedValue
        '
        Me.lblLettersPrintedValue.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblLettersPrintedValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLettersPrintedValue.Location = New System.Drawing.Point(169, 104)
        Me.lblLettersPrintedValue.Name = "lblLettersPrintedValue"
        Me.lblLettersPrintedValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLettersPrintedValue.Size = New System.Drawing.Size(39, 14)
        Me.lblLettersPrintedValue.TabIndex = 7
        Me.lblLettersPrintedValue.Text = "Label4"
        Me.lblLettersPrintedValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLabelsPrintedValue
        '
        Me.lblLabelsPrintedValue.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblLabelsPrintedValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLabelsPrintedValue.Location = New System.Drawing.Point(169, 132)
        Me.lblLabelsPrintedValue.Name = "lblLabelsPrintedValue"
        Me.lblLabelsPrintedValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLabelsPrintedValue.Size = New System.Drawing.Size(39, 14)
        Me.lblLabelsPrintedValue.TabIndex = 9
        Me.lblLabelsPrintedValue.Text = "Label5"
        Me.lblLabelsPrintedValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEmailsSentValue
        '
        Me.lblEmailsSentValue.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblEmailsSentValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblEmailsSentValue.Location = New System.Drawing.Point(169, 161)
        Me.lblEmailsSentValue.Name = "lblEmailsSentValue"
        Me.lblEmailsSentValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEmailsSentValue.Size = New System.Drawing.Size(39, 14)
        Me.lblEmailsSentValue.TabIndex = 11
        Me.lblEmailsSentValue.Text = "Label6"
        Me.lblEmailsSentValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFaxesSentValue
        '
        Me.lblFaxesSentValue.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblFaxesSentValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFaxesSentValue.Location = New System.Drawing.Point(169, 190)
        Me.lblFaxesSentValue.Name = "lblFaxesSentValue"
        Me.lblFaxesSentValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFaxesSentValue.Size = New System.Drawing.Size(39, 14)
        Me.lblFaxesSentValue.TabIndex = 13
        Me.lblFaxesSentValue.Text = "Label7"
        Me.lblFaxesSentValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLabelsPrinted
        '
        Me.lblLabelsPrinted.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblLabelsPrinted.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLabelsPrinted.Location = New System.Drawing.Point(21, 132)
        Me.lblLabelsPrinted.Name = "lblLabelsPrinted"
        Me.lblLabelsPrinted.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLabelsPrinted.Size = New System.Drawing.Size(131, 14)
        Me.lblLabelsPrinted.TabIndex = 8
        Me.lblLabelsPrinted.Text = "Labels Printed"
        Me.lblLabelsPrinted.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEmailsSent
        '
        Me.lblEmailsSent.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblEmailsSent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEmailsSent.Location = New System.Drawing.Point(21, 161)
        Me.lblEmailsSent.Name = "lblEmailsSent"
        Me.lblEmailsSent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEmailsSent.Size = New System.Drawing.Size(131, 14)
        Me.lblEmailsSent.TabIndex = 10
        Me.lblEmailsSent.Text = "E-mails Submitted"
        Me.lblEmailsSent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLetter
        '
        Me.lblLetter.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblLetter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLetter.Location = New System.Drawing.Point(33, 40)
        Me.lblLetter.Name = "lblLetter"
        Me.lblLetter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLetter.Size = New System.Drawing.Size(34, 14)
        Me.lblLetter.TabIndex = 2
        Me.lblLetter.Text = "Letter"
        Me.lblLetter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFaxesSent
        '
        Me.lblFaxesSent.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblFaxesSent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblFaxesSent.Location = New System.Drawing.Point(18, 189)
        Me.lblFaxesSent.Name = "lblFaxesSent"
        Me.lblFaxesSent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFaxesSent.Size = New System.Drawing.Size(133, 14)
        Me.lblFaxesSent.TabIndex = 12
        Me.lblFaxesSent.Text = "Faxes Submitted"
        Me.lblFaxesSent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEventsRecorded
        '
        Me.lblEventsRecorded.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblEventsRecorded.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEventsRecorded.Location = New System.Drawing.Point(15, 218)
        Me.lblEventsRecorded.Name = "lblEventsRecorded"
        Me.lblEventsRecorded.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEventsRecorded.Size = New System.Drawing.Size(136, 14)
        Me.lblEventsRecorded.TabIndex = 14
        Me.lblEventsRecorded.Text = "Activities Recorded"
        Me.lblEventsRecorded.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEventsRecordedValue
        '
        Me.lblEventsRecordedValue.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblEventsRecordedValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblEventsRecordedValue.Location = New System.Drawing.Point(169, 220)
        Me.lblEventsRecordedValue.Name = "lblEventsRecordedValue"
        Me.lblEventsRecordedValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEventsRecordedValue.Size = New System.Drawing.Size(39, 14)
        Me.lblEventsRecordedValue.TabIndex = 15
        Me.lblEventsRecordedValue.Text = "Label8"
        Me.lblEventsRecordedValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRecipient
        '
        Me.lblRecipient.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblRecipient.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRecipient.Location = New System.Drawing.Point(11, 64)
        Me.lblRecipient.Name = "lblRecipient"
        Me.lblRecipient.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRecipient.Size = New System.Drawing.Size(57, 14)
        Me.lblRecipient.TabIndex = 4
        Me.lblRecipient.Text = "Recipients"
        Me.lblRecipient.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSummary
        '
        Me.lblSummary.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSummary.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSummary.Location = New System.Drawing.Point(61, 9)
        Me.lblSummary.Name = "lblSummary"
        Me.lblSummary.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSummary.Size = New System.Drawing.Size(189, 17)
        Me.lblSummary.TabIndex = 1
        Me.lblSummary.Text = "Communications Summary"
        Me.lblSummary.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbExceptionsRecordedValue
        '
        Me.lbExceptionsRecordedValue.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lbExceptionsRecordedValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbExceptionsRecordedValue.Location = New System.Drawing.Point(169, 248)
        Me.lbExceptionsRecordedValue.Name = "lbExceptionsRecordedValue"
        Me.lbExceptionsRecordedValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbExceptionsRecordedValue.Size = New System.Drawing.Size(39, 14)
        Me.lbExceptionsRecordedValue.TabIndex = 17
        Me.lbExceptionsRecordedValue.Text = "Label9"
        Me.lbExceptionsRecordedValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExceptionsRecorded
        '
        Me.lblExceptionsRecorded.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblExceptionsRecorded.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblExceptionsRecorded.Location = New System.Drawing.Point(12, 246)
        Me.lblExceptionsRecorded.Name = "lblExceptionsRecorded"
        Me.lblExceptionsRecorded.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExceptionsRecorded.Size = New System.Drawing.Size(139, 14)
        Me.lblExceptionsRecorded.TabIndex = 16
        Me.lblExceptionsRecorded.Text = "Exceptions Recorded"
        Me.lblExceptionsRecorded.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExceptionDetails
        '
        Me.btnExceptionDetails.Location = New System.Drawing.Point(36, 289)
        Me.btnExceptionDetails.Name = "btnExceptionDetails"
        Me.btnExceptionDetails.Size = New System.Drawing.Size(102, 23)
        Me.btnExceptionDetails.TabIndex = 18
        Me.btnExceptionDetails.Text = "Exception De&tails"
        Me.btnExceptionDetails.UseVisualStyleBackColor = True
        '
        'frmLettersSentSummary
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(303, 333)
        Me.Controls.Add(Me.btnExceptionDetails)
        Me.Controls.Add(Me.lbExceptionsRecordedValue)
        Me.Controls.Add(Me.lblExceptionsRecorded)
        Me.Controls.Add(Me.lblRecipientsValue)
        Me.Controls.Add(Me.lblRecipient)
        Me.Controls.Add(Me.lblSummary)
        Me.Controls.Add(Me.lblEventsRecordedValue)
        Me.Controls.Add(Me.lblEventsRecorded)
        Me.Controls.Add(Me.lblFaxesSent)
        Me.Controls.Add(Me.lblLetter)
        Me.Controls.Add(Me.lblEmailsSent)
        Me.Controls.Add(Me.lblLabelsPrinted)
        Me.Controls.Add(Me.lblFaxesSentValue)
        Me.Controls.Add(Me.lblEmailsSentValue)
        Me.Controls.Add(Me.lblLabelsPrintedValue)
        Me.Controls.Add(Me.lblLettersPrintedValue)
        Me.Controls.Add(Me.lblLettersPrinted)
        Me.Controls.Add(Me.lblLetterValue)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Sending_Letter_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLettersSentSummary"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Letters Submitted Summary"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
