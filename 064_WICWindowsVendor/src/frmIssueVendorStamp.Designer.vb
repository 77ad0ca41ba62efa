Partial Class frmIssueVendorStamp
    Inherits frmDialogBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblStampNumber As System.Windows.Forms.Label
    Friend WithEvents lblVerifyStampNumber As System.Windows.Forms.Label
    Friend WithEvents lblStampIssuedDate As System.Windows.Forms.Label
    Friend WithEvents lblBankEffectiveDate As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents uccStampIssuedDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccBankEffectiveDate As WIC.Windows.Common.CalendarControl
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim dateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim dateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIssueVendorStamp))
        dateButton2 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lblStampIssuedDate = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.lblBankEffectiveDate = New System.Windows.Forms.Label
        Me.lblStampNumber = New System.Windows.Forms.Label
        Me.lblVerifyStampNumber = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.uccStampIssuedDate = New WIC.Windows.Common.CalendarControl
        Me.uccBankEffectiveDate = New WIC.Windows.Common.CalendarControl
        Me.umeStampNumber = New WIC.Windows.Common.UltraMaskedEditControl
        Me.txtVerifyStampNumber = New System.Windows.Forms.TextBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccStampIssuedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccBankEffectiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblStampIssuedDate
        '
        Me.lblStampIssuedDate.Location = New System.Drawing.Point(22, 8)
        Me.lblStampIssuedDate.Name = "lblStampIssuedDate"
        Me.lblStampIssuedDate.Size = New System.Drawing.Size(112, 23)
        Me.lblStampIssuedDate.TabIndex = 0
        Me.lblStampIssuedDate.Text = "Stamp Issued Date"
        Me.lblStampIssuedDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(153, 127)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        '
        'btnPrint
        '
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(73, 127)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = "&Print"
        '
        'lblBankEffectiveDate
        '
        Me.lblBankEffectiveDate.Location = New System.Drawing.Point(22, 36)
        Me.lblBankEffectiveDate.Name = "lblBankEffectiveDate"
        Me.lblBankEffectiveDate.Size = New System.Drawing.Size(112, 23)
        Me.lblBankEffectiveDate.TabIndex = 2
        Me.lblBankEffectiveDate.Text = "Bank Effective Date"
        Me.lblBankEffectiveDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStampNumber
        '
        Me.lblStampNumber.Location = New System.Drawing.Point(22, 64)
        Me.lblStampNumber.Name = "lblStampNumber"
        Me.lblStampNumber.Size = New System.Drawing.Size(112, 23)
        Me.lblStampNumber.TabIndex = 4
        Me.lblStampNumber.Text = "Stamp Number"
        Me.lblStampNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVerifyStampNumber
        '
        Me.lblVerifyStampNumber.Location = New System.Drawing.Point(22, 92)
        Me.lblVerifyStampNumber.Name = "lblVerifyStampNumber"
        Me.lblVerifyStampNumber.Size = New System.Drawing.Size(112, 23)
        Me.lblVerifyStampNumber.TabIndex = 6
        Me.lblVerifyStampNumber.Text = "Verify Stamp Number"
        Me.lblVerifyStampNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(153, 127)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(73, 127)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 9
        Me.btnOk.Text = "OK"
        '
        'uccStampIssuedDate
        '
        Me.uccStampIssuedDate.BackColor = System.Drawing.SystemColors.Window
        CType(Me.uccStampIssuedDate, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo).DateButtons.Add(dateButton1)
        Me.uccStampIssuedDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccStampIssuedDate.Location = New System.Drawing.Point(140, 8)
        Me.uccStampIssuedDate.Name = "uccStampIssuedDate"
        CType(Me.uccStampIssuedDate, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo).NonAutoSizeHeight = 44
        CType(Me.uccStampIssuedDate, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo).NullDateLabel = ""
        Me.uccStampIssuedDate.Size = New System.Drawing.Size(88, 21)
        Me.uccStampIssuedDate.TabIndex = 1
        Me.uccStampIssuedDate.Tag = "StampIssuedDate"
        CType(Me.uccStampIssuedDate, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo).Value = resources.GetObject("uccStampIssuedDate.Value")
        '
        'uccBankEffectiveDate
        '
        Me.uccBankEffectiveDate.BackColor = System.Drawing.SystemColors.Window
        CType(Me.uccBankEffectiveDate, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo).DateButtons.Add(dateButton2)
        Me.uccBankEffectiveDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccBankEffectiveDate.Location = New System.Drawing.Point(140, 36)
        Me.uccBankEffectiveDate.Name = "uccBankEffectiveDate"
        CType(Me.uccBankEffectiveDate, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo).NonAutoSizeHeight = 44
        CType(Me.uccBankEffectiveDate, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo).NullDateLabel = ""
        Me.uccBankEffectiveDate.Size = New System.Drawing.Size(88, 21)
        Me.uccBankEffectiveDate.TabIndex = 3
        Me.uccBankEffectiveDate.Tag = "BankEffectiveDate"
        CType(Me.uccBankEffectiveDate, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo).Value = resources.GetObject("uccBankEffectiveDate.Value")
        '
        'umeStampNumber
        '
        Me.umeStampNumber.Location = New System.Drawing.Point(140, 64)
        Me.umeStampNumber.Name = "umeStampNumber"
        CType(Me.umeStampNumber, Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit).PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeStampNumber.Size = New System.Drawing.Size(68, 20)
        Me.umeStampNumber.TabIndex = 5
        Me.umeStampNumber.Tag = "StampNumber"
        '
        'txtVerifyStampNumber
        '
        Me.txtVerifyStampNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVerifyStampNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVerifyStampNumber.Location = New System.Drawing.Point(140, 92)
        Me.txtVerifyStampNumber.Name = "txtVerifyStampNumber"
        Me.txtVerifyStampNumber.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtVerifyStampNumber.Size = New System.Drawing.Size(68, 20)
        Me.txtVerifyStampNumber.TabIndex = 7
        Me.txtVerifyStampNumber.Tag = "VerifyStampNumber"
        '
        'frmIssueVendorStamp
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(252, 165)
        Me.Controls.Add(Me.txtVerifyStampNumber)
        Me.Controls.Add(Me.umeStampNumber)
        Me.Controls.Add(Me.uccBankEffectiveDate)
        Me.Controls.Add(Me.uccStampIssuedDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblVerifyStampNumber)
        Me.Controls.Add(Me.lblStampNumber)
        Me.Controls.Add(Me.lblBankEffectiveDate)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.lblStampIssuedDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(0, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIssueVendorStamp"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Stamp Issuance"
        CType(Me.uccStampIssuedDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccBankEffectiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents umeStampNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents txtVerifyStampNumber As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
