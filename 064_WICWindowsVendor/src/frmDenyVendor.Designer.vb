Option Strict On
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDenyVendor
    Inherits WIC.Windows.Vendor.frmDialogBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblDateFirstDenialLetterSent As System.Windows.Forms.Label
    Friend WithEvents lblDenialReasons As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblDateDenialEffective As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents lstDenialReasons As System.Windows.Forms.ListBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lstDeniedReasonsReadOnly As System.Windows.Forms.ListBox
    Protected WithEvents uccDateDenialEffective As Wic.Windows.Common.CalendarControl
    Protected WithEvents uccDateFirstDenialLetterSent As Wic.Windows.Common.CalendarControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDenyVendor))
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lblDateFirstDenialLetterSent = New System.Windows.Forms.Label
        Me.lblDateDenialEffective = New System.Windows.Forms.Label
        Me.lblDenialReasons = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.lstDenialReasons = New System.Windows.Forms.ListBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lstDeniedReasonsReadOnly = New System.Windows.Forms.ListBox
        Me.uccDateDenialEffective = New Wic.Windows.Common.CalendarControl
        Me.uccDateFirstDenialLetterSent = New Wic.Windows.Common.CalendarControl
        CType(Me.uccDateDenialEffective, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccDateFirstDenialLetterSent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDateFirstDenialLetterSent
        '
        Me.lblDateFirstDenialLetterSent.Location = New System.Drawing.Point(8, 40)
        Me.lblDateFirstDenialLetterSent.Name = "lblDateFirstDenialLetterSent"
        Me.lblDateFirstDenialLetterSent.Size = New System.Drawing.Size(148, 23)
        Me.lblDateFirstDenialLetterSent.TabIndex = 2
        Me.lblDateFirstDenialLetterSent.Text = "Date First Denial Letter Sent"
        Me.lblDateFirstDenialLetterSent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateDenialEffective
        '
        Me.lblDateDenialEffective.Location = New System.Drawing.Point(44, 12)
        Me.lblDateDenialEffective.Name = "lblDateDenialEffective"
        Me.lblDateDenialEffective.Size = New System.Drawing.Size(112, 23)
        Me.lblDateDenialEffective.TabIndex = 0
        Me.lblDateDenialEffective.Text = "Date Denial Effective"
        Me.lblDateDenialEffective.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDenialReasons
        '
        Me.lblDenialReasons.Location = New System.Drawing.Point(64, 63)
        Me.lblDenialReasons.Name = "lblDenialReasons"
        Me.lblDenialReasons.Size = New System.Drawing.Size(92, 23)
        Me.lblDenialReasons.TabIndex = 4
        Me.lblDenialReasons.Text = "Denial Reason(s)"
        Me.lblDenialReasons.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(308, 176)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(228, 176)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnPrint
        '
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(228, 176)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 8
        Me.btnPrint.Text = "&Print"
        '
        'lstDenialReasons
        '
        Me.lstDenialReasons.HorizontalScrollbar = True
        Me.lstDenialReasons.Location = New System.Drawing.Point(160, 69)
        Me.lstDenialReasons.Name = "lstDenialReasons"
        Me.lstDenialReasons.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstDenialReasons.Size = New System.Drawing.Size(220, 95)
        Me.lstDenialReasons.TabIndex = 5
        Me.lstDenialReasons.Tag = "DenialReasons"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(308, 176)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Close"
        '
        'lstDeniedReasonsReadOnly
        '
        Me.lstDeniedReasonsReadOnly.HorizontalScrollbar = True
        Me.lstDeniedReasonsReadOnly.Location = New System.Drawing.Point(160, 69)
        Me.lstDeniedReasonsReadOnly.Name = "lstDeniedReasonsReadOnly"
        Me.lstDeniedReasonsReadOnly.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstDeniedReasonsReadOnly.Size = New System.Drawing.Size(220, 95)
        Me.lstDeniedReasonsReadOnly.TabIndex = 10
        Me.lstDeniedReasonsReadOnly.Tag = "DenialReasonsOnly"
        '
        'uccDateDenialEffective
        '
        Me.uccDateDenialEffective.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateDenialEffective.DateButtons.Add(DateButton3)
        Me.uccDateDenialEffective.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccDateDenialEffective.Location = New System.Drawing.Point(160, 14)
        Me.uccDateDenialEffective.Name = "uccDateDenialEffective"
        Me.uccDateDenialEffective.NonAutoSizeHeight = 24
        Me.uccDateDenialEffective.NullDateLabel = ""
        Me.uccDateDenialEffective.Size = New System.Drawing.Size(102, 21)
        Me.uccDateDenialEffective.TabIndex = 1
        Me.uccDateDenialEffective.Tag = "DateDenialEffective"
        Me.uccDateDenialEffective.Value = resources.GetObject("uccDateDenialEffective.Value")
        '
        'uccDateFirstDenialLetterSent
        '
        Me.uccDateFirstDenialLetterSent.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateFirstDenialLetterSent.DateButtons.Add(DateButton1)
        Me.uccDateFirstDenialLetterSent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccDateFirstDenialLetterSent.Location = New System.Drawing.Point(160, 42)
        Me.uccDateFirstDenialLetterSent.Name = "uccDateFirstDenialLetterSent"
        Me.uccDateFirstDenialLetterSent.NonAutoSizeHeight = 24
        Me.uccDateFirstDenialLetterSent.NullDateLabel = ""
        Me.uccDateFirstDenialLetterSent.Size = New System.Drawing.Size(102, 21)
        Me.uccDateFirstDenialLetterSent.TabIndex = 2
        Me.uccDateFirstDenialLetterSent.Tag = "DateFirstDenialLetterSent"
        Me.uccDateFirstDenialLetterSent.Value = resources.GetObject("uccDateFirstDenialLetterSent.Value")
        '
        'frmDenyVendor
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(398, 214)
        Me.Controls.Add(Me.uccDateFirstDenialLetterSent)
        Me.Controls.Add(Me.uccDateDenialEffective)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lstDenialReasons)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblDenialReasons)
        Me.Controls.Add(Me.lblDateFirstDenialLetterSent)
        Me.Controls.Add(Me.lblDateDenialEffective)
        Me.Controls.Add(Me.lstDeniedReasonsReadOnly)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Vendor_Denial.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDenyVendor"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = FormTitle
        CType(Me.uccDateDenialEffective, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccDateFirstDenialLetterSent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
