Imports Infragistics.Win.UltraWinSchedule.CalendarCombo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmTerminateStamp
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
    Friend WithEvents lblStampNumber As System.Windows.Forms.Label
    Friend WithEvents lblBankTerminationDate As System.Windows.Forms.Label
    Friend WithEvents lblDateOfTermination As System.Windows.Forms.Label
    Friend WithEvents cboStampNumber As System.Windows.Forms.ComboBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lblStampNumber = New System.Windows.Forms.Label
        Me.lblBankTerminationDate = New System.Windows.Forms.Label
        Me.lblDateOfTermination = New System.Windows.Forms.Label
        Me.cboStampNumber = New System.Windows.Forms.ComboBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.uccDateOfTermination = New WIC.Windows.Common.CalendarControl
        Me.uccBankTerminationDate = New WIC.Windows.Common.CalendarControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccDateOfTermination, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccBankTerminationDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblStampNumber
        '
        Me.lblStampNumber.Location = New System.Drawing.Point(44, 12)
        Me.lblStampNumber.Name = "lblStampNumber"
        Me.lblStampNumber.Size = New System.Drawing.Size(80, 23)
        Me.lblStampNumber.TabIndex = 12
        Me.lblStampNumber.Text = "Stamp Number"
        Me.lblStampNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBankTerminationDate
        '
        Me.lblBankTerminationDate.Location = New System.Drawing.Point(4, 68)
        Me.lblBankTerminationDate.Name = "lblBankTerminationDate"
        Me.lblBankTerminationDate.Size = New System.Drawing.Size(120, 23)
        Me.lblBankTerminationDate.TabIndex = 8
        Me.lblBankTerminationDate.Text = "Bank Termination Date"
        Me.lblBankTerminationDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateOfTermination
        '
        Me.lblDateOfTermination.Location = New System.Drawing.Point(21, 40)
        Me.lblDateOfTermination.Name = "lblDateOfTermination"
        Me.lblDateOfTermination.Size = New System.Drawing.Size(105, 23)
        Me.lblDateOfTermination.TabIndex = 10
        Me.lblDateOfTermination.Text = "Date of Termination"
        Me.lblDateOfTermination.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStampNumber
        '
        Me.cboStampNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStampNumber.Location = New System.Drawing.Point(131, 12)
        Me.cboStampNumber.Name = "cboStampNumber"
        Me.cboStampNumber.Size = New System.Drawing.Size(136, 21)
        Me.cboStampNumber.TabIndex = 2
        Me.cboStampNumber.Tag = "StampNumber"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(183, 100)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(103, 100)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(183, 100)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'uccDateOfTermination
        '
        DateButton1.Caption = "Today"
        Me.uccDateOfTermination.DateButtons.Add(DateButton1)
        Me.uccDateOfTermination.Location = New System.Drawing.Point(131, 40)
        Me.uccDateOfTermination.Name = "uccDateOfTermination"
        Me.uccDateOfTermination.NonAutoSizeHeight = 23
        Me.uccDateOfTermination.Size = New System.Drawing.Size(84, 21)
        Me.uccDateOfTermination.TabIndex = 3
        Me.uccDateOfTermination.Tag = "DateOfTermination"
        '
        'uccBankTerminationDate
        '
        DateButton2.Caption = "Today"
        Me.uccBankTerminationDate.DateButtons.Add(DateButton2)
        Me.uccBankTerminationDate.Location = New System.Drawing.Point(131, 68)
        Me.uccBankTerminationDate.Name = "uccBankTerminationDate"
        Me.uccBankTerminationDate.NonAutoSizeHeight = 23
        Me.uccBankTerminationDate.Size = New System.Drawing.Size(84, 21)
        Me.uccBankTerminationDate.TabIndex = 4
        Me.uccBankTerminationDate.Tag = "BankTerminationDate"
        '
        'frmTerminateStamp
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(278, 132)
        Me.Controls.Add(Me.uccBankTerminationDate)
        Me.Controls.Add(Me.uccDateOfTermination)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboStampNumber)
        Me.Controls.Add(Me.lblStampNumber)
        Me.Controls.Add(Me.lblBankTerminationDate)
        Me.Controls.Add(Me.lblDateOfTermination)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\pl_terminate_stamp.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTerminateStamp"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Terminate Stamp"
        CType(Me.uccDateOfTermination, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccBankTerminationDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents uccDateOfTermination As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccBankTerminationDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
