<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVendorAlertsEditor
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lblActiveDate = New System.Windows.Forms.Label
        Me.txtAlertText = New System.Windows.Forms.TextBox
        Me.lblAlertText = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.rbVendorOnly = New System.Windows.Forms.RadioButton
        Me.rbCorporate = New System.Windows.Forms.RadioButton
        Me.gbAlertType = New System.Windows.Forms.GroupBox
        Me.uccActiveDate = New WIC.Windows.Common.CalendarControl
        Me.gbAlertType.SuspendLayout()
        CType(Me.uccActiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblActiveDate
        '
        Me.lblActiveDate.AutoSize = True
        Me.lblActiveDate.Location = New System.Drawing.Point(12, 17)
        Me.lblActiveDate.Name = "lblActiveDate"
        Me.lblActiveDate.Size = New System.Drawing.Size(63, 13)
        Me.lblActiveDate.TabIndex = 0
        Me.lblActiveDate.Text = "Active Date"
        Me.lblActiveDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAlertText
        '
        Me.txtAlertText.AcceptsReturn = True
        Me.txtAlertText.Location = New System.Drawing.Point(12, 105)
        Me.txtAlertText.MaxLength = 4000
        Me.txtAlertText.Multiline = True
        Me.txtAlertText.Name = "txtAlertText"
        Me.txtAlertText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAlertText.Size = New System.Drawing.Size(498, 131)
        Me.txtAlertText.TabIndex = 5
        Me.txtAlertText.Tag = "AlertText"
        '
        'lblAlertText
        '
        Me.lblAlertText.AutoSize = True
        Me.lblAlertText.Location = New System.Drawing.Point(12, 89)
        Me.lblAlertText.Name = "lblAlertText"
        Me.lblAlertText.Size = New System.Drawing.Size(52, 13)
        Me.lblAlertText.TabIndex = 4
        Me.lblAlertText.Text = "Alert Text"
        Me.lblAlertText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(354, 242)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(435, 242)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'rbVendorOnly
        '
        Me.rbVendorOnly.AutoSize = True
        Me.rbVendorOnly.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbVendorOnly.Checked = True
        Me.rbVendorOnly.Location = New System.Drawing.Point(6, 23)
        Me.rbVendorOnly.Name = "rbVendorOnly"
        Me.rbVendorOnly.Size = New System.Drawing.Size(83, 17)
        Me.rbVendorOnly.TabIndex = 0
        Me.rbVendorOnly.TabStop = True
        Me.rbVendorOnly.Text = "Vendor Only"
        Me.rbVendorOnly.UseVisualStyleBackColor = True
        '
        'rbCorporate
        '
        Me.rbCorporate.AutoSize = True
        Me.rbCorporate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbCorporate.Location = New System.Drawing.Point(95, 24)
        Me.rbCorporate.Name = "rbCorporate"
        Me.rbCorporate.Size = New System.Drawing.Size(71, 17)
        Me.rbCorporate.TabIndex = 1
        Me.rbCorporate.Text = "Corporate"
        Me.rbCorporate.UseVisualStyleBackColor = True
        '
        'gbAlertType
        '
        Me.gbAlertType.Controls.Add(Me.rbCorporate)
        Me.gbAlertType.Controls.Add(Me.rbVendorOnly)
        Me.gbAlertType.Location = New System.Drawing.Point(323, 12)
        Me.gbAlertType.Name = "gbAlertType"
        Me.gbAlertType.Size = New System.Drawing.Size(183, 63)
        Me.gbAlertType.TabIndex = 2
        Me.gbAlertType.TabStop = False
        Me.gbAlertType.Text = "Alert Type"
        '
        'uccActiveDate
        '
        Me.uccActiveDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccActiveDate.DateButtons.Add(DateButton1)
        Me.uccActiveDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccActiveDate.Location = New System.Drawing.Point(81, 12)
        Me.uccActiveDate.Name = "uccActiveDate"
        Me.uccActiveDate.NonAutoSizeHeight = 24
        Me.uccActiveDate.NullDateLabel = ""
        Me.uccActiveDate.Size = New System.Drawing.Size(88, 21)
        Me.uccActiveDate.TabIndex = 8
        Me.uccActiveDate.Tag = "ActiveDate"
        Me.uccActiveDate.Value = Nothing
        '
        'frmVendorAlertsEditor
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(522, 280)
        Me.Controls.Add(Me.uccActiveDate)
        Me.Controls.Add(Me.gbAlertType)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtAlertText)
        Me.Controls.Add(Me.lblAlertText)
        Me.Controls.Add(Me.lblActiveDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVendorAlertsEditor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Alert"
        Me.gbAlertType.ResumeLayout(False)
        Me.gbAlertType.PerformLayout()
        CType(Me.uccActiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblActiveDate As System.Windows.Forms.Label
    Friend WithEvents txtAlertText As System.Windows.Forms.TextBox
    Friend WithEvents lblAlertText As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents rbVendorOnly As System.Windows.Forms.RadioButton
    Friend WithEvents rbCorporate As System.Windows.Forms.RadioButton
    Friend WithEvents gbAlertType As System.Windows.Forms.GroupBox
    Friend WithEvents uccActiveDate As WIC.Windows.Common.CalendarControl
End Class
