Option Explicit On

Partial Class frmEditAssignedCaseload
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents dgStatusCaseload As System.Windows.Forms.DataGrid
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblTotalValue As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.dgStatusCaseload = New System.Windows.Forms.DataGrid
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblTotalValue = New System.Windows.Forms.Label
        CType(Me.dgStatusCaseload, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgStatusCaseload
        '
        Me.dgStatusCaseload.AllowNavigation = False
        Me.dgStatusCaseload.CaptionVisible = False
        Me.dgStatusCaseload.DataMember = ""
        Me.dgStatusCaseload.Location = New System.Drawing.Point(8, 8)
        Me.dgStatusCaseload.Name = "dgStatusCaseload"
        Me.dgStatusCaseload.RowHeadersVisible = False
        Me.dgStatusCaseload.Size = New System.Drawing.Size(376, 200)
        Me.dgStatusCaseload.TabIndex = 0
        Me.dgStatusCaseload.Tag = "StatusCaseload"
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(8, 220)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(136, 16)
        Me.lblTotal.Text = "Total Assigned Caseload"
        '
        'lblTotalValue
        '
        Me.lblTotalValue.Location = New System.Drawing.Point(152, 220)
        Me.lblTotalValue.Name = "lblTotalValue"
        Me.lblTotalValue.Size = New System.Drawing.Size(80, 16)
        Me.lblTotalValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(228, 248)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(309, 248)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'frmEditAssignedCaseload
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(392, 282)
        Me.Controls.Add(Me.lblTotalValue)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.dgStatusCaseload)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditAssignedCaseload"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Assigned Caseload"
        CType(Me.dgStatusCaseload, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
