<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirstDenialLetterReturned
    Inherits frmDialogBase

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

    Friend WithEvents lblDateFirstDenialLetterReturned As System.Windows.Forms.Label
    Friend WithEvents lblReasonReturned As System.Windows.Forms.Label
    Friend WithEvents cboReasonReturned As System.Windows.Forms.ComboBox
    Friend WithEvents lblDateSecondDenialLetterSent As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents uccDateFirstDenialLetterReturned As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccDateSecondDenialLetterSent As WIC.Windows.Common.CalendarControl
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFirstDenialLetterReturned))
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lblDateFirstDenialLetterReturned = New System.Windows.Forms.Label
        Me.lblReasonReturned = New System.Windows.Forms.Label
        Me.cboReasonReturned = New System.Windows.Forms.ComboBox
        Me.lblDateSecondDenialLetterSent = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.uccDateFirstDenialLetterReturned = New WIC.Windows.Common.CalendarControl
        Me.uccDateSecondDenialLetterSent = New WIC.Windows.Common.CalendarControl
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccDateFirstDenialLetterReturned, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccDateSecondDenialLetterSent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDateFirstDenialLetterReturned
        '
        Me.lblDateFirstDenialLetterReturned.Location = New System.Drawing.Point(8, 12)
        Me.lblDateFirstDenialLetterReturned.Name = "lblDateFirstDenialLetterReturned"
        Me.lblDateFirstDenialLetterReturned.Size = New System.Drawing.Size(172, 23)
        Me.lblDateFirstDenialLetterReturned.TabIndex = 0
        Me.lblDateFirstDenialLetterReturned.Text = "Date First Denial Letter Returned"
        Me.lblDateFirstDenialLetterReturned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReasonReturned
        '
        Me.lblReasonReturned.Location = New System.Drawing.Point(8, 40)
        Me.lblReasonReturned.Name = "lblReasonReturned"
        Me.lblReasonReturned.Size = New System.Drawing.Size(172, 23)
        Me.lblReasonReturned.TabIndex = 2
        Me.lblReasonReturned.Text = "Reason Returned"
        Me.lblReasonReturned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboReasonReturned
        '
        Me.cboReasonReturned.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReasonReturned.Location = New System.Drawing.Point(184, 40)
        Me.cboReasonReturned.Name = "cboReasonReturned"
        Me.cboReasonReturned.Size = New System.Drawing.Size(224, 21)
        Me.cboReasonReturned.TabIndex = 3
        Me.cboReasonReturned.Tag = "ReasonReturned"
        '
        'lblDateSecondDenialLetterSent
        '
        Me.lblDateSecondDenialLetterSent.Location = New System.Drawing.Point(8, 68)
        Me.lblDateSecondDenialLetterSent.Name = "lblDateSecondDenialLetterSent"
        Me.lblDateSecondDenialLetterSent.Size = New System.Drawing.Size(172, 23)
        Me.lblDateSecondDenialLetterSent.TabIndex = 4
        Me.lblDateSecondDenialLetterSent.Text = "Date Second Denial Letter Sent"
        Me.lblDateSecondDenialLetterSent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(336, 100)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(256, 100)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'uccDateFirstDenialLetterReturned
        '
        Me.uccDateFirstDenialLetterReturned.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateFirstDenialLetterReturned.DateButtons.Add(DateButton1)
        Me.uccDateFirstDenialLetterReturned.Format = "MM/dd/yyyy"
        Me.uccDateFirstDenialLetterReturned.Location = New System.Drawing.Point(184, 16)
        Me.uccDateFirstDenialLetterReturned.Name = "uccDateFirstDenialLetterReturned"
        Me.uccDateFirstDenialLetterReturned.NonAutoSizeHeight = 24
        Me.uccDateFirstDenialLetterReturned.NullDateLabel = ""
        Me.uccDateFirstDenialLetterReturned.Size = New System.Drawing.Size(84, 21)
        Me.uccDateFirstDenialLetterReturned.TabIndex = 1
        Me.uccDateFirstDenialLetterReturned.Tag = "DateFirstDenialLetterReturned"
        Me.uccDateFirstDenialLetterReturned.Value = resources.GetObject("uccDateFirstDenialLetterReturned.Value")
        '
        'uccDateSecondDenialLetterSent
        '
        Me.uccDateSecondDenialLetterSent.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateSecondDenialLetterSent.DateButtons.Add(DateButton2)
        Me.uccDateSecondDenialLetterSent.Format = "MM/dd/yyyy"
        Me.uccDateSecondDenialLetterSent.Location = New System.Drawing.Point(184, 66)
        Me.uccDateSecondDenialLetterSent.Name = "uccDateSecondDenialLetterSent"
        Me.uccDateSecondDenialLetterSent.NonAutoSizeHeight = 24
        Me.uccDateSecondDenialLetterSent.NullDateLabel = ""
        Me.uccDateSecondDenialLetterSent.Size = New System.Drawing.Size(84, 21)
        Me.uccDateSecondDenialLetterSent.TabIndex = 5
        Me.uccDateSecondDenialLetterSent.Tag = "DateSecondDenialLetterSent"
        Me.uccDateSecondDenialLetterSent.Value = resources.GetObject("uccDateSecondDenialLetterSent.Value")
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(336, 100)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        '
        'btnPrint
        '
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(256, 100)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.TabIndex = 9
        Me.btnPrint.Text = "&Print..."
        '
        'frmFirstDenialLetterReturned
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(420, 130)
        Me.Controls.Add(Me.uccDateSecondDenialLetterSent)
        Me.Controls.Add(Me.uccDateFirstDenialLetterReturned)
        Me.Controls.Add(Me.lblDateSecondDenialLetterSent)
        Me.Controls.Add(Me.cboReasonReturned)
        Me.Controls.Add(Me.lblReasonReturned)
        Me.Controls.Add(Me.lblDateFirstDenialLetterReturned)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\First_Denial_Letter_Returned_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFirstDenialLetterReturned"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = FormTitle
        CType(Me.uccDateFirstDenialLetterReturned, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccDateSecondDenialLetterSent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
