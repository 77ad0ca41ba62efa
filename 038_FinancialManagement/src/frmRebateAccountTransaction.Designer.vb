Partial Class frmRebateAccountTransaction
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblTransactionDate As System.Windows.Forms.Label
    Friend WithEvents dtpTransactionDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTransactionType As System.Windows.Forms.Label
    Friend WithEvents cboTransactionType As System.Windows.Forms.ComboBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblReference As System.Windows.Forms.Label
    Friend WithEvents txtReference As System.Windows.Forms.TextBox
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents lblInvoiceId As System.Windows.Forms.Label
    Friend WithEvents lblInvoiceIdValue As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblTransactionDate = New System.Windows.Forms.Label
        Me.dtpTransactionDate = New System.Windows.Forms.DateTimePicker
        Me.lblTransactionType = New System.Windows.Forms.Label
        Me.cboTransactionType = New System.Windows.Forms.ComboBox
        Me.lblAmount = New System.Windows.Forms.Label
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.lblReference = New System.Windows.Forms.Label
        Me.txtReference = New System.Windows.Forms.TextBox
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.lblInvoiceId = New System.Windows.Forms.Label
        Me.lblInvoiceIdValue = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblTransactionDate
        '
        Me.lblTransactionDate.Location = New System.Drawing.Point(12, 16)
        Me.lblTransactionDate.Name = "lblTransactionDate"
        Me.lblTransactionDate.Size = New System.Drawing.Size(100, 16)
        Me.lblTransactionDate.Text = "Date"
        '
        'dtpTransactionDate
        '
        Me.dtpTransactionDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpTransactionDate.Location = New System.Drawing.Point(116, 12)
        Me.dtpTransactionDate.Name = "dtpTransactionDate"
        Me.dtpTransactionDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpTransactionDate.TabIndex = 0
        Me.dtpTransactionDate.Tag = "Date"
        '
        'lblTransactionType
        '
        Me.lblTransactionType.Location = New System.Drawing.Point(12, 44)
        Me.lblTransactionType.Name = "lblTransactionType"
        Me.lblTransactionType.Size = New System.Drawing.Size(100, 16)
        Me.lblTransactionType.Text = "Type"
        '
        'cboTransactionType
        '
        Me.cboTransactionType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTransactionType.Location = New System.Drawing.Point(116, 40)
        Me.cboTransactionType.Name = "cboTransactionType"
        Me.cboTransactionType.Size = New System.Drawing.Size(200, 21)
        Me.cboTransactionType.TabIndex = 1
        Me.cboTransactionType.Tag = "Type"
        '
        'lblAmount
        '
        Me.lblAmount.Location = New System.Drawing.Point(12, 72)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(100, 16)
        Me.lblAmount.Text = "Amount"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(116, 68)
        Me.txtAmount.MaxLength = 14
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(100, 20)
        Me.txtAmount.TabIndex = 2
        Me.txtAmount.Tag = "Amount"
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblReference
        '
        Me.lblReference.Location = New System.Drawing.Point(12, 100)
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Size = New System.Drawing.Size(100, 16)
        Me.lblReference.Text = "Reference"
        '
        'txtReference
        '
        Me.txtReference.Location = New System.Drawing.Point(116, 96)
        Me.txtReference.MaxLength = 50
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(300, 20)
        Me.txtReference.TabIndex = 3
        Me.txtReference.Tag = "Reference"
        '
        'lblRemarks
        '
        Me.lblRemarks.Location = New System.Drawing.Point(12, 128)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(100, 16)
        Me.lblRemarks.Text = "Remarks"
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(116, 124)
        Me.txtRemarks.MaxLength = 255
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(300, 60)
        Me.txtRemarks.TabIndex = 4
        Me.txtRemarks.Tag = "Remarks"
        '
        'lblInvoiceId
        '
        Me.lblInvoiceId.Location = New System.Drawing.Point(12, 196)
        Me.lblInvoiceId.Name = "lblInvoiceId"
        Me.lblInvoiceId.Size = New System.Drawing.Size(100, 16)
        Me.lblInvoiceId.Text = "Invoice ID"
        '
        'lblInvoiceIdValue
        '
        Me.lblInvoiceIdValue.Location = New System.Drawing.Point(116, 196)
        Me.lblInvoiceIdValue.Name = "lblInvoiceIdValue"
        Me.lblInvoiceIdValue.Size = New System.Drawing.Size(100, 16)
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(260, 224)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(341, 224)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'frmRebateAccountTransaction
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(428, 256)
        Me.Controls.Add(Me.lblTransactionDate)
        Me.Controls.Add(Me.dtpTransactionDate)
        Me.Controls.Add(Me.lblTransactionType)
        Me.Controls.Add(Me.cboTransactionType)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.lblReference)
        Me.Controls.Add(Me.txtReference)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.lblInvoiceId)
        Me.Controls.Add(Me.lblInvoiceIdValue)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Rebate_Account_Transaction_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRebateAccountTransaction"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rebate Account Transaction"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
