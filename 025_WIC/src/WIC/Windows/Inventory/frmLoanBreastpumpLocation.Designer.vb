Namespace WIC.Windows.Inventory
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoanBreastpumpLocation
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

    Friend WithEvents lblConsignedTo As System.Windows.Forms.Label
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lblDateLoaned As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblConsignedToData As System.Windows.Forms.Label
    Friend WithEvents lblProductData As System.Windows.Forms.Label
    Friend WithEvents lblSerialNumberData As System.Windows.Forms.Label
    Friend WithEvents uccDateLoaned As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lblConsignedTo = New System.Windows.Forms.Label
        Me.lblProduct = New System.Windows.Forms.Label
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.lblDateLoaned = New System.Windows.Forms.Label
        Me.lblLocation = New System.Windows.Forms.Label
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblConsignedToData = New System.Windows.Forms.Label
        Me.lblProductData = New System.Windows.Forms.Label
        Me.lblSerialNumberData = New System.Windows.Forms.Label
        Me.uccDateLoaned = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccDateLoaned, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblConsignedTo
        '
        Me.lblConsignedTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblConsignedTo.Location = New System.Drawing.Point(16, 16)
        Me.lblConsignedTo.Name = "lblConsignedTo"
        Me.lblConsignedTo.Size = New System.Drawing.Size(100, 16)
        Me.lblConsignedTo.TabIndex = 0
        Me.lblConsignedTo.Text = "Consigned To"
        Me.lblConsignedTo.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblProduct
        '
        Me.lblProduct.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProduct.Location = New System.Drawing.Point(16, 40)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(100, 16)
        Me.lblProduct.TabIndex = 1
        Me.lblProduct.Text = "Product"
        Me.lblProduct.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSerialNumber.Location = New System.Drawing.Point(16, 64)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(100, 16)
        Me.lblSerialNumber.TabIndex = 2
        Me.lblSerialNumber.Text = "Serial Number"
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblDateLoaned
        '
        Me.lblDateLoaned.Location = New System.Drawing.Point(16, 96)
        Me.lblDateLoaned.Name = "lblDateLoaned"
        Me.lblDateLoaned.Size = New System.Drawing.Size(100, 16)
        Me.lblDateLoaned.TabIndex = 3
        Me.lblDateLoaned.Text = "Date Loaned"
        Me.lblDateLoaned.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblLocation
        '
        Me.lblLocation.Location = New System.Drawing.Point(16, 128)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(100, 16)
        Me.lblLocation.TabIndex = 4
        Me.lblLocation.Text = "Location"
        Me.lblLocation.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(128, 128)
        Me.txtLocation.MaxLength = 80
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(288, 20)
        Me.txtLocation.TabIndex = 5
        Me.txtLocation.Tag = "txtLocation"
        Me.txtLocation.Text = ""
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(336, 160)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(432, 160)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'lblConsignedToData
        '
        Me.lblConsignedToData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblConsignedToData.Location = New System.Drawing.Point(128, 16)
        Me.lblConsignedToData.Name = "lblConsignedToData"
        Me.lblConsignedToData.Size = New System.Drawing.Size(360, 16)
        Me.lblConsignedToData.TabIndex = 8
        '
        'lblProductData
        '
        Me.lblProductData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblProductData.Location = New System.Drawing.Point(128, 40)
        Me.lblProductData.Name = "lblProductData"
        Me.lblProductData.Size = New System.Drawing.Size(360, 16)
        Me.lblProductData.TabIndex = 9
        '
        'lblSerialNumberData
        '
        Me.lblSerialNumberData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSerialNumberData.Location = New System.Drawing.Point(128, 64)
        Me.lblSerialNumberData.Name = "lblSerialNumberData"
        Me.lblSerialNumberData.Size = New System.Drawing.Size(208, 16)
        Me.lblSerialNumberData.TabIndex = 10
        '
        'uccDateLoaned
        '
        DateButton1.Caption = "Today"
        Me.uccDateLoaned.DateButtons.Add(DateButton1)
        Me.uccDateLoaned.Location = New System.Drawing.Point(128, 96)
        Me.uccDateLoaned.Name = "uccDateLoaned"
        Me.uccDateLoaned.NonAutoSizeHeight = 23
        Me.uccDateLoaned.Size = New System.Drawing.Size(96, 21)
        Me.uccDateLoaned.TabIndex = 11
        Me.uccDateLoaned.Tag = "uccDateLoaned"
        '
        'frmLoanBreastpumpLocation
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(520, 192)
        Me.Controls.Add(Me.uccDateLoaned)
        Me.Controls.Add(Me.lblSerialNumberData)
        Me.Controls.Add(Me.lblProductData)
        Me.Controls.Add(Me.lblConsignedToData)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.lblDateLoaned)
        Me.Controls.Add(Me.lblSerialNumber)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.lblConsignedTo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "SO\Loan_Breastpump_to_Location_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLoanBreastpumpLocation"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Loan Breastpump to Location"
        CType(Me.uccDateLoaned, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
