<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChecksApproved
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
        Me.lblDateReceived = New System.Windows.Forms.Label
        Me.uccDateReceived = New WIC.Windows.Common.CalendarControl
        Me.dgvChecks = New System.Windows.Forms.DataGridView
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblDateReceived
        '
        Me.lblDateReceived.AutoSize = True
        Me.lblDateReceived.Location = New System.Drawing.Point(12, 15)
        Me.lblDateReceived.Name = "lblDateReceived"
        Me.lblDateReceived.Text = "Date Received"
        '
        'uccDateReceived
        '
        Me.uccDateReceived.Location = New System.Drawing.Point(110, 12)
        Me.uccDateReceived.Name = "uccDateReceived"
        Me.uccDateReceived.Size = New System.Drawing.Size(102, 21)
        Me.uccDateReceived.TabIndex = 0
        Me.uccDateReceived.Tag = "DateReceived"
        '
        'dgvChecks
        '
        Me.dgvChecks.AllowUserToAddRows = True
        Me.dgvChecks.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvChecks.Location = New System.Drawing.Point(12, 45)
        Me.dgvChecks.Name = "dgvChecks"
        Me.dgvChecks.RowHeadersVisible = False
        Me.dgvChecks.Size = New System.Drawing.Size(356, 180)
        Me.dgvChecks.TabIndex = 1
        Me.dgvChecks.Tag = "Checks"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(110, 240)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(195, 240)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'frmChecksApproved
        '
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(380, 275)
        Me.Controls.Add(Me.lblDateReceived)
        Me.Controls.Add(Me.uccDateReceived)
        Me.Controls.Add(Me.dgvChecks)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChecksApproved"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Approved Benefits"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblDateReceived As System.Windows.Forms.Label
    Friend WithEvents uccDateReceived As WIC.Windows.Common.CalendarControl
    Friend WithEvents dgvChecks As System.Windows.Forms.DataGridView
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
