Partial Class frmDisqualification
    Inherits WIC.Windows.Vendor.frmDialogBase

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
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblStampNumberTxt As System.Windows.Forms.Label
    Friend WithEvents cboReasonForDisqualification As System.Windows.Forms.ComboBox
    Friend WithEvents lblReasonForDisqualification As System.Windows.Forms.Label
    Friend WithEvents lblBankDisqualificationDate As System.Windows.Forms.Label
    Friend WithEvents lblDateOfDisqualification As System.Windows.Forms.Label
    Friend WithEvents txtDaysDisqualified As System.Windows.Forms.TextBox
    Friend WithEvents lblDaysDisqualified As System.Windows.Forms.Label
    Friend WithEvents uccDisqualificationDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblStampNumberValue As System.Windows.Forms.Label
    Friend WithEvents uccBankDisqualificationDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents chkIsReferredToSNAP As System.Windows.Forms.CheckBox
    Friend WithEvents lblIsReferredToSNAP As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDisqualification))
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.cboReasonForDisqualification = New System.Windows.Forms.ComboBox()
        Me.lblReasonForDisqualification = New System.Windows.Forms.Label()
        Me.lblBankDisqualificationDate = New System.Windows.Forms.Label()
        Me.lblDateOfDisqualification = New System.Windows.Forms.Label()
        Me.lblStampNumberValue = New System.Windows.Forms.Label()
        Me.lblStampNumberTxt = New System.Windows.Forms.Label()
        Me.lblDaysDisqualified = New System.Windows.Forms.Label()
        Me.txtDaysDisqualified = New System.Windows.Forms.TextBox()
        Me.uccDisqualificationDate = New WIC.Windows.Common.CalendarControl()
        Me.uccBankDisqualificationDate = New WIC.Windows.Common.CalendarControl()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.chkIsReferredToSNAP = New System.Windows.Forms.CheckBox()
        Me.lblIsReferredToSNAP = New System.Windows.Forms.Label()
        CType(Me.uccDisqualificationDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccBankDisqualificationDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(393, 184)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(313, 184)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'cboReasonForDisqualification
        '
        Me.cboReasonForDisqualification.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReasonForDisqualification.Location = New System.Drawing.Point(152, 96)
        Me.cboReasonForDisqualification.Name = "cboReasonForDisqualification"
        Me.cboReasonForDisqualification.Size = New System.Drawing.Size(316, 21)
        Me.cboReasonForDisqualification.TabIndex = 3
        Me.cboReasonForDisqualification.Tag = "Reason"
        '
        'lblReasonForDisqualification
        '
        Me.lblReasonForDisqualification.Location = New System.Drawing.Point(8, 96)
        Me.lblReasonForDisqualification.Name = "lblReasonForDisqualification"
        Me.lblReasonForDisqualification.Size = New System.Drawing.Size(140, 23)
        Me.lblReasonForDisqualification.TabIndex = 0
        Me.lblReasonForDisqualification.Text = "Reason for Disqualification"
        Me.lblReasonForDisqualification.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBankDisqualificationDate
        '
        Me.lblBankDisqualificationDate.Location = New System.Drawing.Point(8, 68)
        Me.lblBankDisqualificationDate.Name = "lblBankDisqualificationDate"
        Me.lblBankDisqualificationDate.Size = New System.Drawing.Size(140, 23)
        Me.lblBankDisqualificationDate.TabIndex = 0
        Me.lblBankDisqualificationDate.Text = "Bank Disqualification Date"
        Me.lblBankDisqualificationDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateOfDisqualification
        '
        Me.lblDateOfDisqualification.Location = New System.Drawing.Point(8, 40)
        Me.lblDateOfDisqualification.Name = "lblDateOfDisqualification"
        Me.lblDateOfDisqualification.Size = New System.Drawing.Size(140, 23)
        Me.lblDateOfDisqualification.TabIndex = 0
        Me.lblDateOfDisqualification.Text = "Date of Disqualification"
        Me.lblDateOfDisqualification.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStampNumberValue
        '
        Me.lblStampNumberValue.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblStampNumberValue.Location = New System.Drawing.Point(152, 12)
        Me.lblStampNumberValue.Name = "lblStampNumberValue"
        Me.lblStampNumberValue.Size = New System.Drawing.Size(72, 23)
        Me.lblStampNumberValue.TabIndex = 0
        Me.lblStampNumberValue.Text = "90090"
        Me.lblStampNumberValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStampNumberTxt
        '
        Me.lblStampNumberTxt.Location = New System.Drawing.Point(8, 12)
        Me.lblStampNumberTxt.Name = "lblStampNumberTxt"
        Me.lblStampNumberTxt.Size = New System.Drawing.Size(140, 23)
        Me.lblStampNumberTxt.TabIndex = 0
        Me.lblStampNumberTxt.Text = "Stamp Number"
        Me.lblStampNumberTxt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDaysDisqualified
        '
        Me.lblDaysDisqualified.Location = New System.Drawing.Point(8, 124)
        Me.lblDaysDisqualified.Name = "lblDaysDisqualified"
        Me.lblDaysDisqualified.Size = New System.Drawing.Size(140, 23)
        Me.lblDaysDisqualified.TabIndex = 0
        Me.lblDaysDisqualified.Text = "Days Disqualified"
        Me.lblDaysDisqualified.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDaysDisqualified
        '
        Me.txtDaysDisqualified.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysDisqualified.Location = New System.Drawing.Point(152, 124)
        Me.txtDaysDisqualified.MaxLength = 5
        Me.txtDaysDisqualified.Name = "txtDaysDisqualified"
        Me.txtDaysDisqualified.Size = New System.Drawing.Size(36, 20)
        Me.txtDaysDisqualified.TabIndex = 4
        Me.txtDaysDisqualified.Tag = "Days"
        '
        'uccDisqualificationDate
        '
        Me.uccDisqualificationDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccDisqualificationDate.DateButtons.Add(DateButton1)
        Me.uccDisqualificationDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccDisqualificationDate.Location = New System.Drawing.Point(152, 40)
        Me.uccDisqualificationDate.Name = "uccDisqualificationDate"
        Me.uccDisqualificationDate.NonAutoSizeHeight = 23
        Me.uccDisqualificationDate.NullDateLabel = ""
        Me.uccDisqualificationDate.Size = New System.Drawing.Size(96, 21)
        Me.uccDisqualificationDate.TabIndex = 1
        Me.uccDisqualificationDate.Tag = "DisqualificationDate"
        Me.uccDisqualificationDate.Value = CType(resources.GetObject("uccDisqualificationDate.Value"), Object)
        '
        'uccBankDisqualificationDate
        '
        Me.uccBankDisqualificationDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccBankDisqualificationDate.DateButtons.Add(DateButton2)
        Me.uccBankDisqualificationDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccBankDisqualificationDate.Location = New System.Drawing.Point(152, 68)
        Me.uccBankDisqualificationDate.Name = "uccBankDisqualificationDate"
        Me.uccBankDisqualificationDate.NonAutoSizeHeight = 23
        Me.uccBankDisqualificationDate.NullDateLabel = ""
        Me.uccBankDisqualificationDate.Size = New System.Drawing.Size(96, 21)
        Me.uccBankDisqualificationDate.TabIndex = 2
        Me.uccBankDisqualificationDate.Tag = "BankDate"
        Me.uccBankDisqualificationDate.Value = CType(resources.GetObject("uccBankDisqualificationDate.Value"), Object)
        '
        'chkIsReferredToSNAP
        '
        Me.chkIsReferredToSNAP.AutoSize = True
        Me.chkIsReferredToSNAP.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsReferredToSNAP.Location = New System.Drawing.Point(152, 155)
        Me.chkIsReferredToSNAP.Name = "chkIsReferredToSNAP"
        Me.chkIsReferredToSNAP.Size = New System.Drawing.Size(15, 14)
        Me.chkIsReferredToSNAP.TabIndex = 5
        Me.chkIsReferredToSNAP.UseVisualStyleBackColor = True
        '
        'lblIsReferredToSNAP
        '
        Me.lblIsReferredToSNAP.Location = New System.Drawing.Point(8, 151)
        Me.lblIsReferredToSNAP.Name = "lblIsReferredToSNAP"
        Me.lblIsReferredToSNAP.Size = New System.Drawing.Size(140, 23)
        Me.lblIsReferredToSNAP.TabIndex = 8
        Me.lblIsReferredToSNAP.Text = "Referred to SNAP"
        Me.lblIsReferredToSNAP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmDisqualification
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(480, 219)
        Me.Controls.Add(Me.lblIsReferredToSNAP)
        Me.Controls.Add(Me.chkIsReferredToSNAP)
        Me.Controls.Add(Me.uccDisqualificationDate)
        Me.Controls.Add(Me.lblDaysDisqualified)
        Me.Controls.Add(Me.txtDaysDisqualified)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboReasonForDisqualification)
        Me.Controls.Add(Me.lblReasonForDisqualification)
        Me.Controls.Add(Me.lblBankDisqualificationDate)
        Me.Controls.Add(Me.lblDateOfDisqualification)
        Me.Controls.Add(Me.lblStampNumberValue)
        Me.Controls.Add(Me.lblStampNumberTxt)
        Me.Controls.Add(Me.uccBankDisqualificationDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDisqualification"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.uccDisqualificationDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccBankDisqualificationDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
