<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVRVoucherDetails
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
        Me.lblVendorId = New System.Windows.Forms.Label
        Me.lblVendorIdValue = New System.Windows.Forms.Label
        Me.lblVoucherNumber = New System.Windows.Forms.Label
        Me.txtVoucherNumber = New System.Windows.Forms.TextBox
        Me.btnFind = New System.Windows.Forms.Button
        Me.dgvItems = New System.Windows.Forms.DataGridView
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colQuantityIssued = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMaxAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colQuantityAllowed = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAmountAllowed = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnEditItem = New System.Windows.Forms.Button
        Me.lblRedeemedDate = New System.Windows.Forms.Label
        Me.dtpRedeemedDate = New System.Windows.Forms.DateTimePicker
        Me.lblPresentmentAmt = New System.Windows.Forms.Label
        Me.txtPresentmentAmt = New System.Windows.Forms.TextBox
        Me.lblPaidAmt = New System.Windows.Forms.Label
        Me.txtPaidAmt = New System.Windows.Forms.TextBox
        Me.chkRejectVoucher = New System.Windows.Forms.CheckBox
        Me.lblRejectionReasons = New System.Windows.Forms.Label
        Me.clbRejectionReasons = New System.Windows.Forms.CheckedListBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.dgvItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblVendorId
        '
        Me.lblVendorId.Location = New System.Drawing.Point(12, 12)
        Me.lblVendorId.Name = "lblVendorId"
        Me.lblVendorId.Size = New System.Drawing.Size(110, 20)
        Me.lblVendorId.TabIndex = 0
        Me.lblVendorId.Text = "Vendor ID"
        Me.lblVendorId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorIdValue
        '
        Me.lblVendorIdValue.Location = New System.Drawing.Point(128, 12)
        Me.lblVendorIdValue.Name = "lblVendorIdValue"
        Me.lblVendorIdValue.Size = New System.Drawing.Size(150, 20)
        Me.lblVendorIdValue.TabIndex = 1
        Me.lblVendorIdValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVoucherNumber
        '
        Me.lblVoucherNumber.Location = New System.Drawing.Point(12, 40)
        Me.lblVoucherNumber.Name = "lblVoucherNumber"
        Me.lblVoucherNumber.Size = New System.Drawing.Size(110, 20)
        Me.lblVoucherNumber.TabIndex = 2
        Me.lblVoucherNumber.Text = "Voucher Number"
        Me.lblVoucherNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVoucherNumber
        '
        Me.txtVoucherNumber.Location = New System.Drawing.Point(128, 40)
        Me.txtVoucherNumber.MaxLength = 8
        Me.txtVoucherNumber.Name = "txtVoucherNumber"
        Me.txtVoucherNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtVoucherNumber.TabIndex = 3
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(236, 39)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(75, 23)
        Me.btnFind.TabIndex = 4
        Me.btnFind.Text = "&Find"
        '
        'dgvItems
        '
        Me.dgvItems.AllowUserToAddRows = False
        Me.dgvItems.AllowUserToDeleteRows = False
        Me.dgvItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDescription, Me.colQuantityIssued, Me.colMaxAmount, Me.colQuantityAllowed, Me.colAmountAllowed})
        Me.dgvItems.Location = New System.Drawing.Point(12, 72)
        Me.dgvItems.MultiSelect = False
        Me.dgvItems.Name = "dgvItems"
        Me.dgvItems.ReadOnly = True
        Me.dgvItems.RowHeadersVisible = False
        Me.dgvItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvItems.Size = New System.Drawing.Size(560, 160)
        Me.dgvItems.TabIndex = 5
        '
        'colDescription
        '
        Me.colDescription.HeaderText = "Food Distribution Item"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.Width = 200
        '
        'colQuantityIssued
        '
        Me.colQuantityIssued.HeaderText = "Qty Issued"
        Me.colQuantityIssued.Name = "colQuantityIssued"
        Me.colQuantityIssued.Width = 80
        '
        'colMaxAmount
        '
        Me.colMaxAmount.HeaderText = "Max Amount"
        Me.colMaxAmount.Name = "colMaxAmount"
        Me.colMaxAmount.Width = 90
        '
        'colQuantityAllowed
        '
        Me.colQuantityAllowed.HeaderText = "Qty Allowed"
        Me.colQuantityAllowed.Name = "colQuantityAllowed"
        Me.colQuantityAllowed.Width = 80
        '
        'colAmountAllowed
        '
        Me.colAmountAllowed.HeaderText = "Amount Allowed"
        Me.colAmountAllowed.Name = "colAmountAllowed"
        Me.colAmountAllowed.Width = 100
        '
        'btnEditItem
        '
        Me.btnEditItem.Enabled = False
        Me.btnEditItem.Location = New System.Drawing.Point(472, 238)
        Me.btnEditItem.Name = "btnEditItem"
        Me.btnEditItem.Size = New System.Drawing.Size(100, 23)
        Me.btnEditItem.TabIndex = 6
        Me.btnEditItem.Text = "&Edit Quantity..."
        '
        'lblRedeemedDate
        '
        Me.lblRedeemedDate.Location = New System.Drawing.Point(12, 272)
        Me.lblRedeemedDate.Name = "lblRedeemedDate"
        Me.lblRedeemedDate.Size = New System.Drawing.Size(110, 20)
        Me.lblRedeemedDate.TabIndex = 7
        Me.lblRedeemedDate.Text = "Redeemed Date"
        Me.lblRedeemedDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpRedeemedDate
        '
        Me.dtpRedeemedDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpRedeemedDate.Location = New System.Drawing.Point(128, 272)
        Me.dtpRedeemedDate.Name = "dtpRedeemedDate"
        Me.dtpRedeemedDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpRedeemedDate.TabIndex = 8
        '
        'lblPresentmentAmt
        '
        Me.lblPresentmentAmt.Location = New System.Drawing.Point(12, 300)
        Me.lblPresentmentAmt.Name = "lblPresentmentAmt"
        Me.lblPresentmentAmt.Size = New System.Drawing.Size(110, 20)
        Me.lblPresentmentAmt.TabIndex = 9
        Me.lblPresentmentAmt.Text = "Presentment Amount"
        Me.lblPresentmentAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPresentmentAmt
        '
        Me.txtPresentmentAmt.Location = New System.Drawing.Point(128, 300)
        Me.txtPresentmentAmt.Name = "txtPresentmentAmt"
        Me.txtPresentmentAmt.Size = New System.Drawing.Size(100, 20)
        Me.txtPresentmentAmt.TabIndex = 10
        Me.txtPresentmentAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPaidAmt
        '
        Me.lblPaidAmt.Location = New System.Drawing.Point(12, 328)
        Me.lblPaidAmt.Name = "lblPaidAmt"
        Me.lblPaidAmt.Size = New System.Drawing.Size(110, 20)
        Me.lblPaidAmt.TabIndex = 11
        Me.lblPaidAmt.Text = "Paid Amount"
        Me.lblPaidAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPaidAmt
        '
        Me.txtPaidAmt.Location = New System.Drawing.Point(128, 328)
        Me.txtPaidAmt.Name = "txtPaidAmt"
        Me.txtPaidAmt.Size = New System.Drawing.Size(100, 20)
        Me.txtPaidAmt.TabIndex = 12
        Me.txtPaidAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkRejectVoucher
        '
        Me.chkRejectVoucher.Location = New System.Drawing.Point(128, 356)
        Me.chkRejectVoucher.Name = "chkRejectVoucher"
        Me.chkRejectVoucher.Size = New System.Drawing.Size(150, 20)
        Me.chkRejectVoucher.TabIndex = 13
        Me.chkRejectVoucher.Text = "Reject Voucher"
        '
        'lblRejectionReasons
        '
        Me.lblRejectionReasons.Location = New System.Drawing.Point(300, 272)
        Me.lblRejectionReasons.Name = "lblRejectionReasons"
        Me.lblRejectionReasons.Size = New System.Drawing.Size(150, 20)
        Me.lblRejectionReasons.TabIndex = 14
        Me.lblRejectionReasons.Text = "Rejection Reasons"
        '
        'clbRejectionReasons
        '
        Me.clbRejectionReasons.CheckOnClick = True
        Me.clbRejectionReasons.Location = New System.Drawing.Point(300, 292)
        Me.clbRejectionReasons.Name = "clbRejectionReasons"
        Me.clbRejectionReasons.Size = New System.Drawing.Size(272, 94)
        Me.clbRejectionReasons.TabIndex = 15
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(416, 400)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 16
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(497, 400)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "Cancel"
        '
        'frmVRVoucherDetails
        '
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(584, 435)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.clbRejectionReasons)
        Me.Controls.Add(Me.lblRejectionReasons)
        Me.Controls.Add(Me.chkRejectVoucher)
        Me.Controls.Add(Me.txtPaidAmt)
        Me.Controls.Add(Me.lblPaidAmt)
        Me.Controls.Add(Me.txtPresentmentAmt)
        Me.Controls.Add(Me.lblPresentmentAmt)
        Me.Controls.Add(Me.dtpRedeemedDate)
        Me.Controls.Add(Me.lblRedeemedDate)
        Me.Controls.Add(Me.btnEditItem)
        Me.Controls.Add(Me.dgvItems)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.txtVoucherNumber)
        Me.Controls.Add(Me.lblVoucherNumber)
        Me.Controls.Add(Me.lblVendorIdValue)
        Me.Controls.Add(Me.lblVendorId)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVRVoucherDetails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Voucher"
        CType(Me.dgvItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVendorId As System.Windows.Forms.Label
    Friend WithEvents lblVendorIdValue As System.Windows.Forms.Label
    Friend WithEvents lblVoucherNumber As System.Windows.Forms.Label
    Friend WithEvents txtVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents dgvItems As System.Windows.Forms.DataGridView
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantityIssued As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMaxAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantityAllowed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmountAllowed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnEditItem As System.Windows.Forms.Button
    Friend WithEvents lblRedeemedDate As System.Windows.Forms.Label
    Friend WithEvents dtpRedeemedDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblPresentmentAmt As System.Windows.Forms.Label
    Friend WithEvents txtPresentmentAmt As System.Windows.Forms.TextBox
    Friend WithEvents lblPaidAmt As System.Windows.Forms.Label
    Friend WithEvents txtPaidAmt As System.Windows.Forms.TextBox
    Friend WithEvents chkRejectVoucher As System.Windows.Forms.CheckBox
    Friend WithEvents lblRejectionReasons As System.Windows.Forms.Label
    Friend WithEvents clbRejectionReasons As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
