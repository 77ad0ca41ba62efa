<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCivilMoneyPenalty
    Inherits WIC.Windows.Vendor.frmDialogBase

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPenaltyDate = New System.Windows.Forms.Label
        Me.uccPenaltyDate = New WIC.Windows.Common.CalendarControl
        Me.lblPenaltyAssessed = New System.Windows.Forms.Label
        Me.unePenaltyAssessed = New WIC.Windows.Common.UltraNumericEditorControl
        Me.lblDisqualificationDays = New System.Windows.Forms.Label
        Me.uneDisqualificationDays = New WIC.Windows.Common.UltraNumericEditorControl
        Me.lblStaffMember = New System.Windows.Forms.Label
        Me.cboStaffMember = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblPenaltyDate
        '
        Me.lblPenaltyDate.AutoSize = True
        Me.lblPenaltyDate.Location = New System.Drawing.Point(12, 15)
        Me.lblPenaltyDate.Name = "lblPenaltyDate"
        Me.lblPenaltyDate.Text = "Date"
        '
        'uccPenaltyDate
        '
        Me.uccPenaltyDate.Location = New System.Drawing.Point(150, 12)
        Me.uccPenaltyDate.Name = "uccPenaltyDate"
        Me.uccPenaltyDate.Size = New System.Drawing.Size(102, 21)
        Me.uccPenaltyDate.TabIndex = 0
        Me.uccPenaltyDate.Tag = "PenaltyDate"
        '
        'lblPenaltyAssessed
        '
        Me.lblPenaltyAssessed.AutoSize = True
        Me.lblPenaltyAssessed.Location = New System.Drawing.Point(12, 49)
        Me.lblPenaltyAssessed.Name = "lblPenaltyAssessed"
        Me.lblPenaltyAssessed.Text = "Penalty Assessed"
        '
        'unePenaltyAssessed
        '
        Me.unePenaltyAssessed.Location = New System.Drawing.Point(150, 46)
        Me.unePenaltyAssessed.MaskInput = "$nnn,nnn.nn"
        Me.unePenaltyAssessed.Name = "unePenaltyAssessed"
        Me.unePenaltyAssessed.Nullable = True
        Me.unePenaltyAssessed.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.unePenaltyAssessed.Size = New System.Drawing.Size(102, 21)
        Me.unePenaltyAssessed.TabIndex = 1
        Me.unePenaltyAssessed.Tag = "PenaltyAssessed"
        '
        'lblDisqualificationDays
        '
        Me.lblDisqualificationDays.AutoSize = True
        Me.lblDisqualificationDays.Location = New System.Drawing.Point(12, 83)
        Me.lblDisqualificationDays.Name = "lblDisqualificationDays"
        Me.lblDisqualificationDays.Text = "Disqualification Days"
        '
        'uneDisqualificationDays
        '
        Me.uneDisqualificationDays.Location = New System.Drawing.Point(150, 80)
        Me.uneDisqualificationDays.MaskInput = "nnnn"
        Me.uneDisqualificationDays.Name = "uneDisqualificationDays"
        Me.uneDisqualificationDays.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.uneDisqualificationDays.Size = New System.Drawing.Size(60, 21)
        Me.uneDisqualificationDays.TabIndex = 2
        Me.uneDisqualificationDays.Tag = "DisqualificationDays"
        '
        'lblStaffMember
        '
        Me.lblStaffMember.AutoSize = True
        Me.lblStaffMember.Location = New System.Drawing.Point(12, 117)
        Me.lblStaffMember.Name = "lblStaffMember"
        Me.lblStaffMember.Text = "Staff Member"
        '
        'cboStaffMember
        '
        Me.cboStaffMember.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStaffMember.Location = New System.Drawing.Point(150, 114)
        Me.cboStaffMember.Name = "cboStaffMember"
        Me.cboStaffMember.Size = New System.Drawing.Size(200, 21)
        Me.cboStaffMember.TabIndex = 3
        Me.cboStaffMember.Tag = "StaffMember"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(110, 155)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(195, 155)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'frmCivilMoneyPenalty
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(380, 195)
        Me.Controls.Add(Me.lblPenaltyDate)
        Me.Controls.Add(Me.uccPenaltyDate)
        Me.Controls.Add(Me.lblPenaltyAssessed)
        Me.Controls.Add(Me.unePenaltyAssessed)
        Me.Controls.Add(Me.lblDisqualificationDays)
        Me.Controls.Add(Me.uneDisqualificationDays)
        Me.Controls.Add(Me.lblStaffMember)
        Me.Controls.Add(Me.cboStaffMember)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCivilMoneyPenalty"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Civil Money Penalty"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblPenaltyDate As System.Windows.Forms.Label
    Friend WithEvents uccPenaltyDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblPenaltyAssessed As System.Windows.Forms.Label
    Friend WithEvents unePenaltyAssessed As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents lblDisqualificationDays As System.Windows.Forms.Label
    Friend WithEvents uneDisqualificationDays As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents lblStaffMember As System.Windows.Forms.Label
    Friend WithEvents cboStaffMember As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
