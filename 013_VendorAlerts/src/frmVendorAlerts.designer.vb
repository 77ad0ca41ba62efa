<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVendorAlerts
    Inherits System.Windows.Forms.Form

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
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.dgvAlerts = New System.Windows.Forms.DataGridView
        Me.btnAdd = New System.Windows.Forms.Button
        Me.gbPreviouslyDefinedAlerts = New System.Windows.Forms.GroupBox
        Me.lblVendorName = New System.Windows.Forms.Label
        Me.lblStampNum = New System.Windows.Forms.Label
        Me.lblVendorID = New System.Windows.Forms.Label
        Me.lblVendorNameValue = New System.Windows.Forms.Label
        Me.lblStampNumVal = New System.Windows.Forms.Label
        Me.lblVendorIDVal = New System.Windows.Forms.Label
        CType(Me.dgvAlerts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPreviouslyDefinedAlerts.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(415, 359)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(577, 359)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(496, 359)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'dgvAlerts
        '
        Me.dgvAlerts.AllowUserToAddRows = False
        Me.dgvAlerts.AllowUserToDeleteRows = False
        Me.dgvAlerts.AllowUserToOrderColumns = True
        Me.dgvAlerts.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvAlerts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAlerts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAlerts.Location = New System.Drawing.Point(6, 20)
        Me.dgvAlerts.MultiSelect = False
        Me.dgvAlerts.Name = "dgvAlerts"
        Me.dgvAlerts.ReadOnly = True
        Me.dgvAlerts.RowHeadersVisible = False
        Me.dgvAlerts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAlerts.Size = New System.Drawing.Size(628, 246)
        Me.dgvAlerts.StandardTab = True
        Me.dgvAlerts.TabIndex = 1
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(334, 359)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'gbPreviouslyDefinedAlerts
        '
        Me.gbPreviouslyDefinedAlerts.Controls.Add(Me.dgvAlerts)
        Me.gbPreviouslyDefinedAlerts.Location = New System.Drawing.Point(12, 68)
        Me.gbPreviouslyDefinedAlerts.Name = "gbPreviouslyDefinedAlerts"
        Me.gbPreviouslyDefinedAlerts.Size = New System.Drawing.Size(640, 279)
        Me.gbPreviouslyDefinedAlerts.TabIndex = 0
        Me.gbPreviouslyDefinedAlerts.TabStop = False
        Me.gbPreviouslyDefinedAlerts.Text = "Alerts"
        '
        'lblVendorName
        '
        Me.lblVendorName.AutoSize = True
        Me.lblVendorName.Location = New System.Drawing.Point(23, 10)
        Me.lblVendorName.Name = "lblVendorName"
        Me.lblVendorName.Size = New System.Drawing.Size(72, 13)
        Me.lblVendorName.TabIndex = 0
        Me.lblVendorName.Text = "Vendor Name"
        Me.lblVendorName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStampNum
        '
        Me.lblStampNum.AutoSize = True
        Me.lblStampNum.Location = New System.Drawing.Point(18, 35)
        Me.lblStampNum.Name = "lblStampNum"
        Me.lblStampNum.Size = New System.Drawing.Size(77, 13)
        Me.lblStampNum.TabIndex = 0
        Me.lblStampNum.Text = "Stamp Number"
        Me.lblStampNum.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVendorID
        '
        Me.lblVendorID.AutoSize = True
        Me.lblVendorID.Location = New System.Drawing.Point(196, 35)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.Size = New System.Drawing.Size(55, 13)
        Me.lblVendorID.TabIndex = 0
        Me.lblVendorID.Text = "Vendor ID"
        '
        'lblVendorNameValue
        '
        Me.lblVendorNameValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorNameValue.Location = New System.Drawing.Point(101, 10)
        Me.lblVendorNameValue.Name = "lblVendorNameValue"
        Me.lblVendorNameValue.Size = New System.Drawing.Size(331, 13)
        Me.lblVendorNameValue.TabIndex = 0
        '
        'lblStampNumVal
        '
        Me.lblStampNumVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStampNumVal.Location = New System.Drawing.Point(101, 35)
        Me.lblStampNumVal.Name = "lblStampNumVal"
        Me.lblStampNumVal.Size = New System.Drawing.Size(89, 13)
        Me.lblStampNumVal.TabIndex = 0
        '
        'lblVendorIDVal
        '
        Me.lblVendorIDVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorIDVal.Location = New System.Drawing.Point(257, 35)
        Me.lblVendorIDVal.Name = "lblVendorIDVal"
        Me.lblVendorIDVal.Size = New System.Drawing.Size(89, 13)
        Me.lblVendorIDVal.TabIndex = 0
        '
        'frmVendorAlerts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(664, 395)
        Me.Controls.Add(Me.lblVendorIDVal)
        Me.Controls.Add(Me.lblStampNumVal)
        Me.Controls.Add(Me.lblVendorNameValue)
        Me.Controls.Add(Me.lblVendorID)
        Me.Controls.Add(Me.lblStampNum)
        Me.Controls.Add(Me.lblVendorName)
        Me.Controls.Add(Me.gbPreviouslyDefinedAlerts)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVendorAlerts"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alerts List for Vendor"
        CType(Me.dgvAlerts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPreviouslyDefinedAlerts.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents dgvAlerts As System.Windows.Forms.DataGridView
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents gbPreviouslyDefinedAlerts As System.Windows.Forms.GroupBox
    Friend WithEvents lblVendorName As System.Windows.Forms.Label
    Friend WithEvents lblStampNum As System.Windows.Forms.Label
    Friend WithEvents lblVendorID As System.Windows.Forms.Label
    Friend WithEvents lblVendorNameValue As System.Windows.Forms.Label
    Friend WithEvents lblStampNumVal As System.Windows.Forms.Label
    Friend WithEvents lblVendorIDVal As System.Windows.Forms.Label
End Class
