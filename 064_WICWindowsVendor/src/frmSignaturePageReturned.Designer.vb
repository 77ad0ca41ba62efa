<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSignaturePageReturned
    Inherits WIC.Windows.Vendor.frmDialogBase

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblDateSignature As System.Windows.Forms.Label
    Friend WithEvents lblDateContractSent As System.Windows.Forms.Label
    Friend WithEvents lblContractStartDate As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Protected WithEvents uccDateSignature As WIC.Windows.Common.CalendarControl
    Protected WithEvents uccDateContractSent As WIC.Windows.Common.CalendarControl
    Protected WithEvents uccContractStartDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim uccDateSignature_DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim uccDateContractSent_DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSignaturePageReturned))
        Dim uccContractStartDate_DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        uccDateContractSent_DateButton1 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        uccContractStartDate_DateButton1 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lblDateSignature = New System.Windows.Forms.Label
        Me.lblDateContractSent = New System.Windows.Forms.Label
        Me.lblContractStartDate = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.uccDateSignature = New WIC.Windows.Common.CalendarControl
        Me.uccDateContractSent = New WIC.Windows.Common.CalendarControl
        Me.uccContractStartDate = New WIC.Windows.Common.CalendarControl
        CType(Me.uccDateSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccDateContractSent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccContractStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDateSignature
        '
        Me.lblDateSignature.Location = New System.Drawing.Point(15, 16)
        Me.lblDateSignature.Name = "lblDateSignature"
        Me.lblDateSignature.Size = New System.Drawing.Size(160, 24)
        Me.lblDateSignature.TabIndex = 0
        Me.lblDateSignature.Text = "Date Signature Page Returned"
        Me.lblDateSignature.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateContractSent
        '
        Me.lblDateContractSent.Location = New System.Drawing.Point(71, 48)
        Me.lblDateContractSent.Name = "lblDateContractSent"
        Me.lblDateContractSent.Size = New System.Drawing.Size(104, 24)
        Me.lblDateContractSent.TabIndex = 2
        Me.lblDateContractSent.Text = "Date Contract Sent"
        Me.lblDateContractSent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblContractStartDate
        '
        Me.lblContractStartDate.Location = New System.Drawing.Point(71, 80)
        Me.lblContractStartDate.Name = "lblContractStartDate"
        Me.lblContractStartDate.Size = New System.Drawing.Size(104, 24)
        Me.lblContractStartDate.TabIndex = 4
        Me.lblContractStartDate.Text = "Contract Start Date"
        Me.lblContractStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(108, 112)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(195, 112)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(195, 112)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        '
        'uccDateSignature
        '
        Me.uccDateSignature.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateSignature.DateButtons.Add(uccDateSignature_DateButton1)
        Me.uccDateSignature.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccDateSignature.Location = New System.Drawing.Point(179, 19)
        Me.uccDateSignature.Name = "uccDateSignature"
        Me.uccDateSignature.NonAutoSizeHeight = 24
        Me.uccDateSignature.NullDateLabel = ""
        Me.uccDateSignature.Size = New System.Drawing.Size(102, 21)
        Me.uccDateSignature.TabIndex = 1
        Me.uccDateSignature.Tag = "Date Signature Page Returned"
        Me.uccDateSignature.Value = resources.GetObject("uccDateSignature.Value")
        '
        'uccDateContractSent
        '
        Me.uccDateContractSent.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateContractSent.DateButtons.Add(uccDateContractSent_DateButton1)
        Me.uccDateContractSent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccDateContractSent.Location = New System.Drawing.Point(179, 50)
        Me.uccDateContractSent.Name = "uccDateContractSent"
        Me.uccDateContractSent.NonAutoSizeHeight = 24
        Me.uccDateContractSent.NullDateLabel = ""
        Me.uccDateContractSent.Size = New System.Drawing.Size(102, 21)
        Me.uccDateContractSent.TabIndex = 2
        Me.uccDateContractSent.Tag = "Date Contract Sent"
        Me.uccDateContractSent.Value = resources.GetObject("uccDateContractSent.Value")
        '
        'uccContractStartDate
        '
        Me.uccContractStartDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccContractStartDate.DateButtons.Add(uccContractStartDate_DateButton1)
        Me.uccContractStartDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccContractStartDate.Location = New System.Drawing.Point(179, 81)
        Me.uccContractStartDate.Name = "uccContractStartDate"
        Me.uccContractStartDate.NonAutoSizeHeight = 24
        Me.uccContractStartDate.NullDateLabel = ""
        Me.uccContractStartDate.Size = New System.Drawing.Size(102, 21)
        Me.uccContractStartDate.TabIndex = 3
        Me.uccContractStartDate.Tag = "Contract Start Date"
        Me.uccContractStartDate.Value = resources.GetObject("uccContractStartDate.Value")
        '
        'frmSignaturePageReturned
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(292, 150)
        Me.Controls.Add(Me.uccContractStartDate)
        Me.Controls.Add(Me.uccDateContractSent)
        Me.Controls.Add(Me.uccDateSignature)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblContractStartDate)
        Me.Controls.Add(Me.lblDateContractSent)
        Me.Controls.Add(Me.lblDateSignature)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Signature_Page_Returned_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSignaturePageReturned"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmSignaturePageReturned"
        CType(Me.uccDateSignature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccDateContractSent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccContractStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
