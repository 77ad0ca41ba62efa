<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTelephoneCall
    Inherits WIC.Windows.Vendor.frmDialogBase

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

    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Friend WithEvents grpComments As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents txtComments As WIC.Windows.Common.TextBoxControl
    Friend WithEvents lblScheduledDate As WIC.Windows.Common.LabelControl
    Friend WithEvents lblCallDate As WIC.Windows.Common.LabelControl
    Protected WithEvents uccCallDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblStaffName As WIC.Windows.Common.LabelControl
    Friend WithEvents lblStaffNameText As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblVendor As WIC.Windows.Common.LabelControl
    Friend WithEvents lblVendorText As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblVendorID As WIC.Windows.Common.LabelControl
    Friend WithEvents lblVendorIDText As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents Label4 As WIC.Windows.Common.LabelControl
    Friend WithEvents cboTypeofCall As System.Windows.Forms.ComboBox
    Friend WithEvents lblStampNumber As WIC.Windows.Common.LabelControl
    Friend WithEvents lblStampNumberText As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTelephoneCall))
        Me.uccCallDate = New WIC.Windows.Common.CalendarControl
        Me.btnCancel = New WIC.Windows.Common.ButtonControl
        Me.btnOK = New WIC.Windows.Common.ButtonControl
        Me.grpComments = New WIC.Windows.Common.GroupBoxControl
        Me.txtComments = New WIC.Windows.Common.TextBoxControl
        Me.lblScheduledDate = New WIC.Windows.Common.LabelControl
        Me.lblCallDate = New WIC.Windows.Common.LabelControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblStaffName = New WIC.Windows.Common.LabelControl
        Me.lblStaffNameText = New WIC.Windows.Common.ValueLabelControl
        Me.lblVendor = New WIC.Windows.Common.LabelControl
        Me.lblVendorText = New WIC.Windows.Common.ValueLabelControl
        Me.lblVendorID = New WIC.Windows.Common.LabelControl
        Me.lblVendorIDText = New WIC.Windows.Common.ValueLabelControl
        Me.Label4 = New WIC.Windows.Common.LabelControl
        Me.cboTypeofCall = New System.Windows.Forms.ComboBox
        Me.lblStampNumber = New WIC.Windows.Common.LabelControl
        Me.lblStampNumberText = New WIC.Windows.Common.ValueLabelControl
        CType(Me.uccCallDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uccCallDate
        '
        Me.uccCallDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccCallDate.DateButtons.Add(DateButton1)
        Me.uccCallDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccCallDate.Location = New System.Drawing.Point(149, 88)
        Me.uccCallDate.MonthScrollChange = 1
        Me.uccCallDate.Name = "uccCallDate"
        Me.uccCallDate.NonAutoSizeHeight = 24
        Me.uccCallDate.NullDateLabel = ""
        Me.uccCallDate.Size = New System.Drawing.Size(88, 21)
        Me.uccCallDate.TabIndex = 0
        Me.uccCallDate.Tag = "CallDate"
        Me.uccCallDate.Value = resources.GetObject("uccCallDate.Value")
        Me.uccCallDate.YearScrollChange = 1
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnCancel.Image = Nothing
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(385, 333)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnOK.Image = Nothing
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.Location = New System.Drawing.Point(305, 333)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpComments
        '
        Me.grpComments.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpComments.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpComments.Location = New System.Drawing.Point(12, 147)
        Me.grpComments.Name = "grpComments"
        Me.grpComments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpComments.Size = New System.Drawing.Size(447, 172)
        Me.grpComments.TabIndex = 2
        Me.grpComments.Text = "Comments"
        '
        'txtComments
        '
        Me.txtComments.AcceptsReturn = True
        Me.txtComments.BackColor = System.Drawing.SystemColors.Window
        Me.txtComments.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComments.Location = New System.Drawing.Point(29, 169)
        Me.txtComments.MaxLength = 4000
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(412, 135)
        Me.txtComments.TabIndex = 2
        Me.txtComments.Tag = "Comments"
        Me.txtComments.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtComments.WordWrap = True
        '
        'lblScheduledDate
        '
        Me.lblScheduledDate.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblScheduledDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblScheduledDate.Location = New System.Drawing.Point(-118, 42)
        Me.lblScheduledDate.Name = "lblScheduledDate"
        Me.lblScheduledDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblScheduledDate.Size = New System.Drawing.Size(95, 23)
        Me.lblScheduledDate.TabIndex = 8
        Me.lblScheduledDate.Text = "Scheduled Date"
        Me.lblScheduledDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCallDate
        '
        Me.lblCallDate.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblCallDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCallDate.Location = New System.Drawing.Point(76, 90)
        Me.lblCallDate.Name = "lblCallDate"
        Me.lblCallDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCallDate.Size = New System.Drawing.Size(64, 20)
        Me.lblCallDate.TabIndex = 0
        Me.lblCallDate.Text = "Call Date"
        Me.lblCallDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStaffName
        '
        Me.lblStaffName.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblStaffName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblStaffName.Location = New System.Drawing.Point(292, 58)
        Me.lblStaffName.Name = "lblStaffName"
        Me.lblStaffName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStaffName.Size = New System.Drawing.Size(43, 13)
        Me.lblStaffName.TabIndex = 9
        Me.lblStaffName.Text = "Staff ID"
        Me.lblStaffName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStaffNameText
        '
        Me.lblStaffNameText.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblStaffNameText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStaffNameText.Location = New System.Drawing.Point(341, 58)
        Me.lblStaffNameText.Name = "lblStaffNameText"
        Me.lblStaffNameText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStaffNameText.Size = New System.Drawing.Size(122, 13)
        Me.lblStaffNameText.TabIndex = 10
        Me.lblStaffNameText.Text = "StaffName"
        Me.lblStaffNameText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVendor
        '
        Me.lblVendor.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblVendor.Location = New System.Drawing.Point(8, 16)
        Me.lblVendor.Name = "lblVendor"
        Me.lblVendor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendor.Size = New System.Drawing.Size(90, 13)
        Me.lblVendor.TabIndex = 11
        Me.lblVendor.Text = "Vendor Name"
        Me.lblVendor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorText
        '
        Me.lblVendorText.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorText.Location = New System.Drawing.Point(104, 16)
        Me.lblVendorText.Name = "lblVendorText"
        Me.lblVendorText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorText.Size = New System.Drawing.Size(345, 31)
        Me.lblVendorText.TabIndex = 12
        Me.lblVendorText.Text = "Vendor"
        Me.lblVendorText.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'lblVendorID
        '
        Me.lblVendorID.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblVendorID.Location = New System.Drawing.Point(160, 58)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorID.Size = New System.Drawing.Size(55, 13)
        Me.lblVendorID.TabIndex = 13
        Me.lblVendorID.Text = "Vendor ID"
        Me.lblVendorID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorIDText
        '
        Me.lblVendorIDText.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorIDText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorIDText.Location = New System.Drawing.Point(221, 58)
        Me.lblVendorIDText.Name = "lblVendorIDText"
        Me.lblVendorIDText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorIDText.Size = New System.Drawing.Size(52, 13)
        Me.lblVendorIDText.TabIndex = 14
        Me.lblVendorIDText.Text = "VendorID"
        Me.lblVendorIDText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(76, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(64, 20)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Call Type"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.UseCompatibleTextRendering = True
        '
        'cboTypeofCall
        '
        Me.cboTypeofCall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTypeofCall.DropDownWidth = 228
        Me.cboTypeofCall.Location = New System.Drawing.Point(149, 116)
        Me.cboTypeofCall.Name = "cboTypeofCall"
        Me.cboTypeofCall.Size = New System.Drawing.Size(228, 21)
        Me.cboTypeofCall.TabIndex = 1
        Me.cboTypeofCall.Tag = "Type"
        '
        'lblStampNumber
        '
        Me.lblStampNumber.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblStampNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblStampNumber.Location = New System.Drawing.Point(5, 58)
        Me.lblStampNumber.Name = "lblStampNumber"
        Me.lblStampNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStampNumber.Size = New System.Drawing.Size(93, 13)
        Me.lblStampNumber.TabIndex = 16
        Me.lblStampNumber.Text = "Stamp Number"
        Me.lblStampNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStampNumberText
        '
        Me.lblStampNumberText.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblStampNumberText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStampNumberText.Location = New System.Drawing.Point(104, 58)
        Me.lblStampNumberText.Name = "lblStampNumberText"
        Me.lblStampNumberText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStampNumberText.Size = New System.Drawing.Size(37, 13)
        Me.lblStampNumberText.TabIndex = 17
        Me.lblStampNumberText.Text = "Stamp"
        Me.lblStampNumberText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmTelephoneCall
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(475, 369)
        Me.Controls.Add(Me.lblStampNumberText)
        Me.Controls.Add(Me.lblStampNumber)
        Me.Controls.Add(Me.cboTypeofCall)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblVendorIDText)
        Me.Controls.Add(Me.lblVendorID)
        Me.Controls.Add(Me.lblVendorText)
        Me.Controls.Add(Me.lblVendor)
        Me.Controls.Add(Me.lblStaffNameText)
        Me.Controls.Add(Me.lblStaffName)
        Me.Controls.Add(Me.txtComments)
        Me.Controls.Add(Me.lblCallDate)
        Me.Controls.Add(Me.uccCallDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpComments)
        Me.Controls.Add(Me.lblScheduledDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Telephone_Call_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(0, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTelephoneCall"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Telephone Call"
        CType(Me.uccCallDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
