<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReplaceVendorStamp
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

    Friend WithEvents grpCurrentStamp As System.Windows.Forms.GroupBox
    Friend WithEvents lblBankTerminationDate As System.Windows.Forms.Label
    Friend WithEvents lblReason As System.Windows.Forms.Label
    Friend WithEvents cboReason As System.Windows.Forms.ComboBox
    Friend WithEvents grpIssueStamp As System.Windows.Forms.GroupBox
    Friend WithEvents lblBankEffectiveDate As System.Windows.Forms.Label
    Friend WithEvents lblVerifyStampNumber As System.Windows.Forms.Label
    Friend WithEvents lblNewStampNumber As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblStampIssuedDate As System.Windows.Forms.Label
    Friend WithEvents uccBankTerminationDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccStampIssuedDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccBankEffectiveDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtVerifyStampNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtNewStampNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblStampNumber As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkUseExisting As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim UltraDateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim UltraDateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReplaceVendorStamp))
        Dim UltraDateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.grpCurrentStamp = New System.Windows.Forms.GroupBox
        Me.chkUseExisting = New System.Windows.Forms.CheckBox
        Me.lblStampNumber = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.uccBankTerminationDate = New WIC.Windows.Common.CalendarControl
        Me.cboReason = New System.Windows.Forms.ComboBox
        Me.lblReason = New System.Windows.Forms.Label
        Me.lblBankTerminationDate = New System.Windows.Forms.Label
        Me.grpIssueStamp = New System.Windows.Forms.GroupBox
        Me.txtNewStampNumber = New System.Windows.Forms.TextBox
        Me.txtVerifyStampNumber = New System.Windows.Forms.TextBox
        Me.uccBankEffectiveDate = New WIC.Windows.Common.CalendarControl
        Me.uccStampIssuedDate = New WIC.Windows.Common.CalendarControl
        Me.lblVerifyStampNumber = New System.Windows.Forms.Label
        Me.lblNewStampNumber = New System.Windows.Forms.Label
        Me.lblBankEffectiveDate = New System.Windows.Forms.Label
        Me.lblStampIssuedDate = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpCurrentStamp.SuspendLayout()
        CType(Me.uccBankTerminationDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpIssueStamp.SuspendLayout()
        CType(Me.uccBankEffectiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccStampIssuedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpCurrentStamp
        '
        Me.grpCurrentStamp.Controls.Add(Me.chkUseExisting)
        Me.grpCurrentStamp.Controls.Add(Me.lblStampNumber)
        Me.grpCurrentStamp.Controls.Add(Me.Label1)
        Me.grpCurrentStamp.Controls.Add(Me.uccBankTerminationDate)
        Me.grpCurrentStamp.Controls.Add(Me.cboReason)
        Me.grpCurrentStamp.Controls.Add(Me.lblReason)
        Me.grpCurrentStamp.Controls.Add(Me.lblBankTerminationDate)
        Me.grpCurrentStamp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCurrentStamp.Location = New System.Drawing.Point(4, 12)
        Me.grpCurrentStamp.Name = "grpCurrentStamp"
        Me.grpCurrentStamp.Size = New System.Drawing.Size(428, 128)
        Me.grpCurrentStamp.TabIndex = 0
        Me.grpCurrentStamp.TabStop = False
        Me.grpCurrentStamp.Text = "Current Stamp"
        '
        'chkUseExisting
        '
        Me.chkUseExisting.AutoSize = True
        Me.chkUseExisting.Location = New System.Drawing.Point(135, 42)
        Me.chkUseExisting.Name = "chkUseExisting"
        Me.chkUseExisting.Size = New System.Drawing.Size(161, 17)
        Me.chkUseExisting.TabIndex = 0
        Me.chkUseExisting.Text = "Keep Current Stamp Number"
        Me.chkUseExisting.UseVisualStyleBackColor = True
        '
        'lblStampNumber
        '
        Me.lblStampNumber.BackColor = System.Drawing.SystemColors.Control
        Me.lblStampNumber.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStampNumber.Location = New System.Drawing.Point(133, 16)
        Me.lblStampNumber.Name = "lblStampNumber"
        Me.lblStampNumber.Size = New System.Drawing.Size(87, 23)
        Me.lblStampNumber.TabIndex = 4
        Me.lblStampNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 23)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Stamp Number"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccBankTerminationDate
        '
        Me.uccBankTerminationDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccBankTerminationDate.DateButtons.Add(UltraDateButton1)
        Me.uccBankTerminationDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccBankTerminationDate.Location = New System.Drawing.Point(135, 65)
        Me.uccBankTerminationDate.MonthScrollChange = 1
        Me.uccBankTerminationDate.Name = "uccBankTerminationDate"
        Me.uccBankTerminationDate.NonAutoSizeHeight = 23
        Me.uccBankTerminationDate.NullDateLabel = ""
        Me.uccBankTerminationDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.uccBankTerminationDate.Size = New System.Drawing.Size(84, 21)
        Me.uccBankTerminationDate.TabIndex = 1
        Me.uccBankTerminationDate.Tag = "DateOfTermination"
        Me.uccBankTerminationDate.Value = ""
        Me.uccBankTerminationDate.YearScrollChange = 1
        '
        'cboReason
        '
        Me.cboReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReason.Location = New System.Drawing.Point(135, 93)
        Me.cboReason.Name = "cboReason"
        Me.cboReason.Size = New System.Drawing.Size(280, 21)
        Me.cboReason.TabIndex = 2
        Me.cboReason.Tag = "Reason"
        '
        'lblReason
        '
        Me.lblReason.Location = New System.Drawing.Point(11, 93)
        Me.lblReason.Name = "lblReason"
        Me.lblReason.Size = New System.Drawing.Size(120, 22)
        Me.lblReason.TabIndex = 2
        Me.lblReason.Text = "Reason"
        Me.lblReason.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBankTerminationDate
        '
        Me.lblBankTerminationDate.Location = New System.Drawing.Point(11, 65)
        Me.lblBankTerminationDate.Name = "lblBankTerminationDate"
        Me.lblBankTerminationDate.Size = New System.Drawing.Size(120, 22)
        Me.lblBankTerminationDate.TabIndex = 0
        Me.lblBankTerminationDate.Text = "Bank Termination Date"
        Me.lblBankTerminationDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpIssueStamp
        '
        Me.grpIssueStamp.Controls.Add(Me.txtNewStampNumber)
        Me.grpIssueStamp.Controls.Add(Me.txtVerifyStampNumber)
        Me.grpIssueStamp.Controls.Add(Me.uccBankEffectiveDate)
        Me.grpIssueStamp.Controls.Add(Me.uccStampIssuedDate)
        Me.grpIssueStamp.Controls.Add(Me.lblVerifyStampNumber)
        Me.grpIssueStamp.Controls.Add(Me.lblNewStampNumber)
        Me.grpIssueStamp.Controls.Add(Me.lblBankEffectiveDate)
        Me.grpIssueStamp.Controls.Add(Me.lblStampIssuedDate)
        Me.grpIssueStamp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpIssueStamp.Location = New System.Drawing.Point(4, 146)
        Me.grpIssueStamp.Name = "grpIssueStamp"
        Me.grpIssueStamp.Size = New System.Drawing.Size(428, 78)
        Me.grpIssueStamp.TabIndex = 1
        Me.grpIssueStamp.TabStop = False
        Me.grpIssueStamp.Text = "Replacement Stamp"
        '
        'txtNewStampNumber
        '
        Me.txtNewStampNumber.Location = New System.Drawing.Point(360, 19)
        Me.txtNewStampNumber.Name = "txtNewStampNumber"
        Me.txtNewStampNumber.Size = New System.Drawing.Size(56, 20)
        Me.txtNewStampNumber.TabIndex = 7
        Me.txtNewStampNumber.Tag = "StampNumber"
        '
        'txtVerifyStampNumber
        '
        Me.txtVerifyStampNumber.Location = New System.Drawing.Point(360, 43)
        Me.txtVerifyStampNumber.Name = "txtVerifyStampNumber"
        Me.txtVerifyStampNumber.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtVerifyStampNumber.Size = New System.Drawing.Size(56, 20)
        Me.txtVerifyStampNumber.TabIndex = 8
        Me.txtVerifyStampNumber.Tag = "VerifyStampNumber"
        '
        'uccBankEffectiveDate
        '
        Me.uccBankEffectiveDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccBankEffectiveDate.DateButtons.Add(UltraDateButton2)
        Me.uccBankEffectiveDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccBankEffectiveDate.Location = New System.Drawing.Point(128, 43)
        Me.uccBankEffectiveDate.MonthScrollChange = 1
        Me.uccBankEffectiveDate.Name = "uccBankEffectiveDate"
        Me.uccBankEffectiveDate.NonAutoSizeHeight = 23
        Me.uccBankEffectiveDate.NullDateLabel = ""
        Me.uccBankEffectiveDate.Size = New System.Drawing.Size(84, 21)
        Me.uccBankEffectiveDate.TabIndex = 6
        Me.uccBankEffectiveDate.Tag = "BankEffectiveDate"
        Me.uccBankEffectiveDate.Value = resources.GetObject("uccBankEffectiveDate.Value")
        Me.uccBankEffectiveDate.YearScrollChange = 1
        '
        'uccStampIssuedDate
        '
        Me.uccStampIssuedDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccStampIssuedDate.DateButtons.Add(UltraDateButton3)
        Me.uccStampIssuedDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccStampIssuedDate.Location = New System.Drawing.Point(128, 15)
        Me.uccStampIssuedDate.MonthScrollChange = 1
        Me.uccStampIssuedDate.Name = "uccStampIssuedDate"
        Me.uccStampIssuedDate.NonAutoSizeHeight = 23
        Me.uccStampIssuedDate.NullDateLabel = ""
        Me.uccStampIssuedDate.Size = New System.Drawing.Size(84, 21)
        Me.uccStampIssuedDate.TabIndex = 5
        Me.uccStampIssuedDate.Tag = "StampIssuedDate"
        Me.uccStampIssuedDate.Value = resources.GetObject("uccStampIssuedDate.Value")
        Me.uccStampIssuedDate.YearScrollChange = 1
        '
        'lblVerifyStampNumber
        '
        Me.lblVerifyStampNumber.Location = New System.Drawing.Point(244, 43)
        Me.lblVerifyStampNumber.Name = "lblVerifyStampNumber"
        Me.lblVerifyStampNumber.Size = New System.Drawing.Size(112, 23)
        Me.lblVerifyStampNumber.TabIndex = 8
        Me.lblVerifyStampNumber.Text = "Verify Stamp Number"
        Me.lblVerifyStampNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNewStampNumber
        '
        Me.lblNewStampNumber.Location = New System.Drawing.Point(244, 15)
        Me.lblNewStampNumber.Name = "lblNewStampNumber"
        Me.lblNewStampNumber.Size = New System.Drawing.Size(112, 23)
        Me.lblNewStampNumber.TabIndex = 6
        Me.lblNewStampNumber.Text = "New Stamp Number"
        Me.lblNewStampNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBankEffectiveDate
        '
        Me.lblBankEffectiveDate.Location = New System.Drawing.Point(12, 43)
        Me.lblBankEffectiveDate.Name = "lblBankEffectiveDate"
        Me.lblBankEffectiveDate.Size = New System.Drawing.Size(112, 23)
        Me.lblBankEffectiveDate.TabIndex = 4
        Me.lblBankEffectiveDate.Text = "Bank Effective Date"
        Me.lblBankEffectiveDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStampIssuedDate
        '
        Me.lblStampIssuedDate.Location = New System.Drawing.Point(12, 15)
        Me.lblStampIssuedDate.Name = "lblStampIssuedDate"
        Me.lblStampIssuedDate.Size = New System.Drawing.Size(112, 23)
        Me.lblStampIssuedDate.TabIndex = 2
        Me.lblStampIssuedDate.Text = "Stamp Issued Date"
        Me.lblStampIssuedDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(357, 230)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(277, 230)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        '
        'btnPrint
        '
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(277, 230)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 11
        Me.btnPrint.Text = "&Print"
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(357, 230)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "Close"
        '
        'frmReplaceVendorStamp
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(444, 268)
        Me.Controls.Add(Me.grpCurrentStamp)
        Me.Controls.Add(Me.grpIssueStamp)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Replace_Vendor_Stamp_Number_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(0, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReplaceVendorStamp"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Stamp Replacement"
        Me.grpCurrentStamp.ResumeLayout(False)
        Me.grpCurrentStamp.PerformLayout()
        CType(Me.uccBankTerminationDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpIssueStamp.ResumeLayout(False)
        Me.grpIssueStamp.PerformLayout()
        CType(Me.uccBankEffectiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccStampIssuedDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
