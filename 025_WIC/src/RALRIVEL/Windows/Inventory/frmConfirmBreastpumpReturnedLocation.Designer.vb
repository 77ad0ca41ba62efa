Namespace WIC.Windows.Inventory
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfirmBreastpumpReturnedLocation
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblConfirm As System.Windows.Forms.Label
    Friend WithEvents grpBPInformation As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblDateLoaned As System.Windows.Forms.Label
    Friend WithEvents lblConsignedTo As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents lblDateLoanedData As System.Windows.Forms.Label
    Friend WithEvents lblConsignedToData As System.Windows.Forms.Label
    Friend WithEvents lblLocationData As System.Windows.Forms.Label
    Friend WithEvents lblSerialNumberData As System.Windows.Forms.Label
    Friend WithEvents lbProductData As System.Windows.Forms.Label
    Friend WithEvents uccDateReturned As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lblConfirm = New System.Windows.Forms.Label
        Me.grpBPInformation = New System.Windows.Forms.GroupBox
        Me.lbProductData = New System.Windows.Forms.Label
        Me.lblSerialNumberData = New System.Windows.Forms.Label
        Me.lblLocationData = New System.Windows.Forms.Label
        Me.lblConsignedToData = New System.Windows.Forms.Label
        Me.lblDateLoanedData = New System.Windows.Forms.Label
        Me.lblProduct = New System.Windows.Forms.Label
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.lblLocation = New System.Windows.Forms.Label
        Me.lblConsignedTo = New System.Windows.Forms.Label
        Me.lblDateLoaned = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.uccDateReturned = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.grpBPInformation.SuspendLayout()
        CType(Me.uccDateReturned, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblConfirm
        '
        Me.lblConfirm.Location = New System.Drawing.Point(16, 16)
        Me.lblConfirm.Name = "lblConfirm"
        Me.lblConfirm.Size = New System.Drawing.Size(328, 16)
        Me.lblConfirm.TabIndex = 0
        Me.lblConfirm.Text = "Please confirm the following breastpump has been returned:"
        '
        'grpBPInformation
        '
        Me.grpBPInformation.Controls.Add(Me.lbProductData)
        Me.grpBPInformation.Controls.Add(Me.lblSerialNumberData)
        Me.grpBPInformation.Controls.Add(Me.lblLocationData)
        Me.grpBPInformation.Controls.Add(Me.lblConsignedToData)
        Me.grpBPInformation.Controls.Add(Me.lblDateLoanedData)
        Me.grpBPInformation.Controls.Add(Me.lblProduct)
        Me.grpBPInformation.Controls.Add(Me.lblSerialNumber)
        Me.grpBPInformation.Controls.Add(Me.lblLocation)
        Me.grpBPInformation.Controls.Add(Me.lblConsignedTo)
        Me.grpBPInformation.Controls.Add(Me.lblDateLoaned)
        Me.grpBPInformation.Location = New System.Drawing.Point(16, 40)
        Me.grpBPInformation.Name = "grpBPInformation"
        Me.grpBPInformation.Size = New System.Drawing.Size(480, 152)
        Me.grpBPInformation.TabIndex = 1
        Me.grpBPInformation.TabStop = False
        Me.grpBPInformation.Text = "Breastpump Information"
        '
        'lbProductData
        '
        Me.lbProductData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbProductData.Location = New System.Drawing.Point(120, 96)
        Me.lbProductData.Name = "lbProductData"
        Me.lbProductData.Size = New System.Drawing.Size(352, 16)
        Me.lbProductData.TabIndex = 9
        '
        'lblSerialNumberData
        '
        Me.lblSerialNumberData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSerialNumberData.Location = New System.Drawing.Point(120, 120)
        Me.lblSerialNumberData.Name = "lblSerialNumberData"
        Me.lblSerialNumberData.Size = New System.Drawing.Size(216, 16)
        Me.lblSerialNumberData.TabIndex = 8
        '
        'lblLocationData
        '
        Me.lblLocationData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLocationData.Location = New System.Drawing.Point(120, 72)
        Me.lblLocationData.Name = "lblLocationData"
        Me.lblLocationData.Size = New System.Drawing.Size(352, 16)
        Me.lblLocationData.TabIndex = 7
        '
        'lblConsignedToData
        '
        Me.lblConsignedToData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblConsignedToData.Location = New System.Drawing.Point(120, 48)
        Me.lblConsignedToData.Name = "lblConsignedToData"
        Me.lblConsignedToData.Size = New System.Drawing.Size(352, 16)
        Me.lblConsignedToData.TabIndex = 6
        '
        'lblDateLoanedData
        '
        Me.lblDateLoanedData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDateLoanedData.Location = New System.Drawing.Point(120, 24)
        Me.lblDateLoanedData.Name = "lblDateLoanedData"
        Me.lblDateLoanedData.Size = New System.Drawing.Size(152, 16)
        Me.lblDateLoanedData.TabIndex = 5
        '
        'lblProduct
        '
        Me.lblProduct.Location = New System.Drawing.Point(16, 96)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(88, 16)
        Me.lblProduct.TabIndex = 4
        Me.lblProduct.Text = "Product"
        Me.lblProduct.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.Location = New System.Drawing.Point(16, 120)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(88, 16)
        Me.lblSerialNumber.TabIndex = 3
        Me.lblSerialNumber.Text = "Serial Number"
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblLocation
        '
        Me.lblLocation.Location = New System.Drawing.Point(16, 72)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(88, 16)
        Me.lblLocation.TabIndex = 2
        Me.lblLocation.Text = "Location"
        Me.lblLocation.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblConsignedTo
        '
        Me.lblConsignedTo.Location = New System.Drawing.Point(16, 48)
        Me.lblConsignedTo.Name = "lblConsignedTo"
        Me.lblConsignedTo.Size = New System.Drawing.Size(88, 16)
        Me.lblConsignedTo.TabIndex = 1
        Me.lblConsignedTo.Text = "Consigned To"
        Me.lblConsignedTo.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblDateLoaned
        '
        Me.lblDateLoaned.Location = New System.Drawing.Point(16, 24)
        Me.lblDateLoaned.Name = "lblDateLoaned"
        Me.lblDateLoaned.Size = New System.Drawing.Size(88, 16)
        Me.lblDateLoaned.TabIndex = 0
        Me.lblDateLoaned.Text = "Date Loaned"
        Me.lblDateLoaned.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(32, 208)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Date Returned"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(320, 240)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(416, 240)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'uccDateReturned
        '
        Me.uccDateReturned.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateReturned.DateButtons.Add(DateButton1)
        Me.uccDateReturned.Location = New System.Drawing.Point(128, 208)
        Me.uccDateReturned.Name = "uccDateReturned"
        Me.uccDateReturned.NonAutoSizeHeight = 23
        Me.uccDateReturned.Size = New System.Drawing.Size(104, 21)
        Me.uccDateReturned.TabIndex = 5
        Me.uccDateReturned.Tag = "uccDateReturned"
        Me.uccDateReturned.Value = New Date(2007, 1, 15, 0, 0, 0, 0)
        '
        'frmConfirmBreastpumpReturnedLocation
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(506, 272)
        Me.Controls.Add(Me.uccDateReturned)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.grpBPInformation)
        Me.Controls.Add(Me.lblConfirm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(255, 128, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfirmBreastpumpReturnedLocation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Confirm Breastpump Returned from Location"
        Me.grpBPInformation.ResumeLayout(False)
        CType(Me.uccDateReturned, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
