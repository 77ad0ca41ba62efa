<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmTermination
    Inherits frmDialogBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblDateOfTermination As System.Windows.Forms.Label
    Friend WithEvents lblBankTerminationDate As System.Windows.Forms.Label
    Friend WithEvents cboReasonForTermination As System.Windows.Forms.ComboBox
    Friend WithEvents lblReasonForTermination As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents uccTerminationDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccBankTerminationDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblStampNumberValue As System.Windows.Forms.Label
    Friend WithEvents lblStampNumber As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton7 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton8 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTermination))
        DateButton8 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lblStampNumberValue = New System.Windows.Forms.Label
        Me.lblStampNumber = New System.Windows.Forms.Label
        Me.lblDateOfTermination = New System.Windows.Forms.Label
        Me.lblBankTerminationDate = New System.Windows.Forms.Label
        Me.cboReasonForTermination = New System.Windows.Forms.ComboBox
        Me.lblReasonForTermination = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.uccTerminationDate = New WIC.Windows.Common.CalendarControl
        Me.uccBankTerminationDate = New WIC.Windows.Common.CalendarControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccTerminationDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccBankTerminationDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblStampNumberValue
        '
        Me.lblStampNumberValue.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblStampNumberValue.Location = New System.Drawing.Point(136, 12)
        Me.lblStampNumberValue.Name = "lblStampNumberValue"
        Me.lblStampNumberValue.Size = New System.Drawing.Size(72, 23)
        Me.lblStampNumberValue.TabIndex = 0
        Me.lblStampNumberValue.Text = "90090"
        Me.lblStampNumberValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStampNumber
        '
        Me.lblStampNumber.Location = New System.Drawing.Point(8, 12)
        Me.lblStampNumber.Name = "lblStampNumber"
        Me.lblStampNumber.Size = New System.Drawing.Size(124, 23)
        Me.lblStampNumber.TabIndex = 0
        Me.lblStampNumber.Text = "Stamp Number"
        Me.lblStampNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateOfTermination
        '
        Me.lblDateOfTermination.Location = New System.Drawing.Point(8, 40)
        Me.lblDateOfTermination.Name = "lblDateOfTermination"
        Me.lblDateOfTermination.Size = New System.Drawing.Size(124, 23)
        Me.lblDateOfTermination.TabIndex = 0
        Me.lblDateOfTermination.Text = "Date of Termination"
        Me.lblDateOfTermination.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBankTerminationDate
        '
        Me.lblBankTerminationDate.Location = New System.Drawing.Point(8, 68)
        Me.lblBankTerminationDate.Name = "lblBankTerminationDate"
        Me.lblBankTerminationDate.Size = New System.Drawing.Size(124, 23)
        Me.lblBankTerminationDate.TabIndex = 0
        Me.lblBankTerminationDate.Text = "Bank Termination Date"
        Me.lblBankTerminationDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboReasonForTermination
        '
        Me.cboReasonForTermination.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReasonForTermination.Location = New System.Drawing.Point(136, 96)
        Me.cboReasonForTermination.Name = "cboReasonForTermination"
        Me.cboReasonForTermination.Size = New System.Drawing.Size(228, 21)
        Me.cboReasonForTermination.TabIndex = 3
        Me.cboReasonForTermination.Tag = "TerminationReason"
        '
        'lblReasonForTermination
        '
        Me.lblReasonForTermination.Location = New System.Drawing.Point(8, 96)
        Me.lblReasonForTermination.Name = "lblReasonForTermination"
        Me.lblReasonForTermination.Size = New System.Drawing.Size(124, 23)
        Me.lblReasonForTermination.TabIndex = 0
        Me.lblReasonForTermination.Text = "Reason for Termination"
        Me.lblReasonForTermination.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(292, 132)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(212, 132)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'uccTerminationDate
        '
        Me.uccTerminationDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccTerminationDate.DateButtons.Add(DateButton7)
        Me.uccTerminationDate.Format = "MM/dd/yyyy"
        Me.uccTerminationDate.Location = New System.Drawing.Point(136, 42)
        Me.uccTerminationDate.ScrollChange = 0
        Me.uccTerminationDate.Name = "uccTerminationDate"
        Me.uccTerminationDate.NonAutoSizeHeight = 23
        Me.uccTerminationDate.NullDateLabel = ""
        Me.uccTerminationDate.Size = New System.Drawing.Size(92, 21)
        Me.uccTerminationDate.SpinButtonIncrementValue = 0
        Me.uccTerminationDate.TabIndex = 1
        Me.uccTerminationDate.Tag = "TerminationDate"
        Me.uccTerminationDate.Value = resources.GetObject("uccTerminationDate.Value")
        '
        'uccBankTerminationDate
        '
        Me.uccBankTerminationDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccBankTerminationDate.DateButtons.Add(DateButton8)
        Me.uccBankTerminationDate.Format = "MM/dd/yyyy"
        Me.uccBankTerminationDate.Location = New System.Drawing.Point(136, 68)
        Me.uccBankTerminationDate.ScrollChange = 0
        Me.uccBankTerminationDate.Name = "uccBankTerminationDate"
        Me.uccBankTerminationDate.NonAutoSizeHeight = 23
        Me.uccBankTerminationDate.NullDateLabel = ""
        Me.uccBankTerminationDate.Size = New System.Drawing.Size(92, 21)
        Me.uccBankTerminationDate.SpinButtonIncrementValue = 0
        Me.uccBankTerminationDate.TabIndex = 2
        Me.uccBankTerminationDate.Tag = "BankterminationDate"
        Me.uccBankTerminationDate.Value = resources.GetObject("uccBankTerminationDate.Value")
        '
        'frmTermination
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(376, 162)
        Me.Controls.Add(Me.uccTerminationDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboReasonForTermination)
        Me.Controls.Add(Me.lblReasonForTermination)
        Me.Controls.Add(Me.lblBankTerminationDate)
        Me.Controls.Add(Me.lblDateOfTermination)
        Me.Controls.Add(Me.lblStampNumberValue)
        Me.Controls.Add(Me.lblStampNumber)
        Me.Controls.Add(Me.uccBankTerminationDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTermination"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.uccTerminationDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccBankTerminationDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
