Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVRBatchDetails
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents txtStampNumber As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents txtVendorId As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents cboVendor As System.Windows.Forms.ComboBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblOpened As System.Windows.Forms.Label
    Friend WithEvents lblNumberofVouchers As System.Windows.Forms.Label
    Friend WithEvents lblTotalPayment As System.Windows.Forms.Label
    Friend WithEvents txtCheckNumber As System.Windows.Forms.TextBox
    Friend WithEvents dgVouchers As WIC.Windows.Common.DataGrid
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnPrintStatement As System.Windows.Forms.Button
    Friend WithEvents btnPost As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboCheckDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents xxx As System.Windows.Forms.Label
    Friend WithEvents lblTotalPresentment As System.Windows.Forms.Label
    Friend WithEvents uneAmtPaid As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblClosed As System.Windows.Forms.Label
    Friend WithEvents lblPosted As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVRBatchDetails))
        Dim appSettingsReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtStampNumber = New WIC.Windows.Common.MaskableTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtVendorId = New WIC.Windows.Common.MaskableTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboVendor = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.xxx = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblOpened = New System.Windows.Forms.Label
        Me.lblClosed = New System.Windows.Forms.Label
        Me.lblNumberofVouchers = New System.Windows.Forms.Label
        Me.lblTotalPresentment = New System.Windows.Forms.Label
        Me.lblTotalPayment = New System.Windows.Forms.Label
        Me.txtCheckNumber = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New WIC.Windows.Common.GroupBoxControl
        Me.dgVouchers = New WIC.Windows.Common.DataGrid
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnPrintStatement = New System.Windows.Forms.Button
        Me.btnPost = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cboCheckDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.uneAmtPaid = New WIC.Windows.Common.UltraNumericEditorControl
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblPosted = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgVouchers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCheckDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneAmtPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Stamp Number"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStampNumber
        '
        Me.txtStampNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtStampNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStampNumber.Location = New System.Drawing.Point(112, 15)
        Me.txtStampNumber.Name = "txtStampNumber"
        Me.txtStampNumber.Pattern = Nothing
        Me.txtStampNumber.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtStampNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStampNumber.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtStampNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtStampNumber.TabIndex = 1
        Me.txtStampNumber.Tag = "StampNumber"
        Me.txtStampNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(238, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Vendor ID"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVendorId
        '
        Me.txtVendorId.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVendorId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVendorId.Location = New System.Drawing.Point(296, 15)
        Me.txtVendorId.Name = "txtVendorId"
        Me.txtVendorId.Pattern = Nothing
        Me.txtVendorId.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtVendorId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVendorId.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtVendorId.Size = New System.Drawing.Size(100, 20)
        Me.txtVendorId.TabIndex = 2
        Me.txtVendorId.Tag = "VendorId"
        Me.txtVendorId.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(416, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Vendor"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboVendor
        '
        Me.cboVendor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVendor.Location = New System.Drawing.Point(465, 14)
        Me.cboVendor.Name = "cboVendor"
        Me.cboVendor.Size = New System.Drawing.Size(272, 21)
        Me.cboVendor.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(72, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Status"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = CType(appSettingsReader.GetValue("Label5.AutoSize", GetType(System.Boolean)), Boolean)
        Me.Label5.Location = New System.Drawing.Point(35, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Date Opened"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(40, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Date Closed"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(288, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Number of Vouchers"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'xxx
        '
        Me.xxx.AutoSize = True
        Me.xxx.Location = New System.Drawing.Point(299, 72)
        Me.xxx.Name = "xxx"
        Me.xxx.Size = New System.Drawing.Size(93, 13)
        Me.xxx.TabIndex = 10
        Me.xxx.Text = "Total Presentment"
        Me.xxx.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(319, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Total Payment"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(544, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Date of Check"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(540, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Benefit Number"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(551, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 13)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Amount Paid"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblStatus.Location = New System.Drawing.Point(112, 48)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(51, 13)
        Me.lblStatus.TabIndex = 15
        Me.lblStatus.Text = "POSTED"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOpened
        '
        Me.lblOpened.AutoSize = True
        Me.lblOpened.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblOpened.Location = New System.Drawing.Point(112, 72)
        Me.lblOpened.Name = "lblOpened"
        Me.lblOpened.Size = New System.Drawing.Size(51, 13)
        Me.lblOpened.TabIndex = 16
        Me.lblOpened.Text = "POSTED"
        Me.lblOpened.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblClosed
        '
        Me.lblClosed.AutoSize = True
        Me.lblClosed.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblClosed.Location = New System.Drawing.Point(112, 96)
        Me.lblClosed.Name = "lblClosed"
        Me.lblClosed.Size = New System.Drawing.Size(51, 13)
        Me.lblClosed.TabIndex = 17
        Me.lblClosed.Text = "POSTED"
        Me.lblClosed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNumberofVouchers
        '
        Me.lblNumberofVouchers.AutoSize = True
        Me.lblNumberofVouchers.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblNumberofVouchers.Location = New System.Drawing.Point(400, 48)
        Me.lblNumberofVouchers.Name = "lblNumberofVouchers"
        Me.lblNumberofVouchers.Size = New System.Drawing.Size(51, 13)
        Me.lblNumberofVouchers.TabIndex = 18
        Me.lblNumberofVouchers.Text = "POSTED"
        Me.lblNumberofVouchers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalPresentment
        '
        Me.lblTotalPresentment.AutoSize = True
        Me.lblTotalPresentment.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTotalPresentment.Location = New System.Drawing.Point(400, 72)
        Me.lblTotalPresentment.Name = "lblTotalPresentment"
        Me.lblTotalPresentment.Size = New System.Drawing.Size(51, 13)
        Me.lblTotalPresentment.TabIndex = 19
        Me.lblTotalPresentment.Text = "POSTED"
        Me.lblTotalPresentment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalPayment
        '
        Me.lblTotalPayment.AutoSize = True
        Me.lblTotalPayment.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTotalPayment.Location = New System.Drawing.Point(400, 96)
        Me.lblTotalPayment.Name = "lblTotalPayment"
        Me.lblTotalPayment.Size = New System.Drawing.Size(51, 13)
        Me.lblTotalPayment.TabIndex = 20
        Me.lblTotalPayment.Text = "POSTED"
        Me.lblTotalPayment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCheckNumber
        '
        Me.txtCheckNumber.Location = New System.Drawing.Point(632, 72)
        Me.txtCheckNumber.MaxLength = 8
        Me.txtCheckNumber.Name = "txtCheckNumber"
        Me.txtCheckNumber.Size = New System.Drawing.Size(104, 20)
        Me.txtCheckNumber.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgVouchers)
        Me.GroupBox1.Controls.Add(Me.btnDelete)
        Me.GroupBox1.Controls.Add(Me.btnEdit)
        Me.GroupBox1.Controls.Add(Me.btnAdd)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox1.Location = New System.Drawing.Point(16, 152)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(720, 352)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.Text = "Vouchers"
        '
        'dgVouchers
        '
        Me.dgVouchers.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgVouchers.CaptionVisible = False
        Me.dgVouchers.DataMember = ""
        Me.dgVouchers.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgVouchers.Location = New System.Drawing.Point(16, 30)
        Me.dgVouchers.Mode = WIC.Windows.Common.SelectionMode.Read
        Me.dgVouchers.Name = "dgVouchers"
        Me.dgVouchers.ReadOnly = True
        Me.dgVouchers.Size = New System.Drawing.Size(688, 272)
        Me.dgVouchers.TabIndex = 0
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(224, 317)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Delete"
        '
        'btnEdit
        '
        Me.btnEdit.Enabled = False
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(128, 317)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "Edit"
        '
        'btnAdd
        '
        Me.btnAdd.Enabled = False
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(32, 317)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "Add"
        '
        'btnPrintStatement
        '
        Me.btnPrintStatement.Enabled = False
        Me.btnPrintStatement.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrintStatement.Location = New System.Drawing.Point(144, 515)
        Me.btnPrintStatement.Name = "btnPrintStatement"
        Me.btnPrintStatement.Size = New System.Drawing.Size(136, 23)
        Me.btnPrintStatement.TabIndex = 8
        Me.btnPrintStatement.Text = "Print Billing Statement"
        '
        'btnPost
        '
        Me.btnPost.Enabled = False
        Me.btnPost.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPost.Location = New System.Drawing.Point(297, 516)
        Me.btnPost.Name = "btnPost"
        Me.btnPost.Size = New System.Drawing.Size(75, 23)
        Me.btnPost.TabIndex = 9
        Me.btnPost.Text = "Post Batch"
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(536, 515)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 10
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(624, 515)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        '
        'cboCheckDate
        '
        Me.cboCheckDate.AutoSelectionUpdate = True
        Me.cboCheckDate.BackColor = System.Drawing.SystemColors.Window
        Me.cboCheckDate.DateButtons.Add(DateButton1)
        Me.cboCheckDate.Location = New System.Drawing.Point(632, 48)
        Me.cboCheckDate.Name = "cboCheckDate"
        Me.cboCheckDate.NonAutoSizeHeight = 23
        Me.cboCheckDate.Size = New System.Drawing.Size(104, 21)
        Me.cboCheckDate.TabIndex = 4
        Me.cboCheckDate.Value = New Date(2006, 11, 14, 0, 0, 0, 0)
        '
        'uneAmtPaid
        '
        Me.uneAmtPaid.Location = New System.Drawing.Point(632, 96)
        Me.uneAmtPaid.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptChars
        Me.uneAmtPaid.MaskInput = "$nn,nnn,nnn.nn"
        Me.uneAmtPaid.Name = "uneAmtPaid"
        Me.uneAmtPaid.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.uneAmtPaid.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAmtPaid.Size = New System.Drawing.Size(104, 21)
        Me.uneAmtPaid.TabIndex = 6
        Me.uneAmtPaid.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'btnClose
        '
        Me.btnClose.Enabled = False
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(48, 515)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Close Batch"
        '
        'lblPosted
        '
        Me.lblPosted.AutoSize = True
        Me.lblPosted.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblPosted.Location = New System.Drawing.Point(112, 120)
        Me.lblPosted.Name = "lblPosted"
        Me.lblPosted.Size = New System.Drawing.Size(51, 13)
        Me.lblPosted.TabIndex = 18
        Me.lblPosted.Text = "POSTED"
        Me.lblPosted.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(40, 120)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 13)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Date Posted"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmVRBatchDetails
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(746, 552)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.uneAmtPaid)
        Me.Controls.Add(Me.cboCheckDate)
        Me.Controls.Add(Me.btnPost)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtCheckNumber)
        Me.Controls.Add(Me.lblTotalPayment)
        Me.Controls.Add(Me.lblTotalPresentment)
        Me.Controls.Add(Me.lblNumberofVouchers)
        Me.Controls.Add(Me.lblClosed)
        Me.Controls.Add(Me.lblOpened)
        Me.Controls.Add(Me.lblPosted)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.xxx)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtVendorId)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtStampNumber)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboVendor)
        Me.Controls.Add(Me.btnPrintStatement)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVRBatchDetails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Batch"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgVouchers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCheckDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAmtPaid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
