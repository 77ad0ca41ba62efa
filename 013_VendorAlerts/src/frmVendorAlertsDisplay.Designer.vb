<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVendorAlertsDisplay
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
        Me.gbPreviouslyDefinedAlerts = New System.Windows.Forms.GroupBox()
        Me.dgvAlerts = New System.Windows.Forms.DataGridView()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.gbAlertText = New System.Windows.Forms.GroupBox()
        Me.txtAlertText = New System.Windows.Forms.TextBox()
        Me.lblVendorID = New System.Windows.Forms.Label()
        Me.lblStampNum = New System.Windows.Forms.Label()
        Me.lblVendorName = New System.Windows.Forms.Label()
        Me.btnHide = New System.Windows.Forms.Button()
        Me.lblVendorIDVal = New System.Windows.Forms.Label()
        Me.lblStampNumVal = New System.Windows.Forms.Label()
        Me.lblVendorNameValue = New System.Windows.Forms.Label()
        Me.gbPreviouslyDefinedAlerts.SuspendLayout()
        CType(Me.dgvAlerts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAlertText.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbPreviouslyDefinedAlerts
        '
        Me.gbPreviouslyDefinedAlerts.Controls.Add(Me.dgvAlerts)
        Me.gbPreviouslyDefinedAlerts.Location = New System.Drawing.Point(12, 66)
        Me.gbPreviouslyDefinedAlerts.Name = "gbPreviouslyDefinedAlerts"
        Me.gbPreviouslyDefinedAlerts.Size = New System.Drawing.Size(640, 144)
        Me.gbPreviouslyDefinedAlerts.TabIndex = 0
        Me.gbPreviouslyDefinedAlerts.TabStop = False
        Me.gbPreviouslyDefinedAlerts.Text = "Alerts"
        '
        'dgvAlerts
        '
        Me.dgvAlerts.AllowUserToAddRows = False
        Me.dgvAlerts.AllowUserToDeleteRows = False
        Me.dgvAlerts.AllowUserToOrderColumns = True
        Me.dgvAlerts.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvAlerts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAlerts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAlerts.Location = New System.Drawing.Point(6, 19)
        Me.dgvAlerts.MultiSelect = False
        Me.dgvAlerts.Name = "dgvAlerts"
        Me.dgvAlerts.ReadOnly = True
        Me.dgvAlerts.RowHeadersVisible = False
        Me.dgvAlerts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAlerts.Size = New System.Drawing.Size(628, 119)
        Me.dgvAlerts.StandardTab = True
        Me.dgvAlerts.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(577, 407)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(553, 145)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'gbAlertText
        '
        Me.gbAlertText.Controls.Add(Me.txtAlertText)
        Me.gbAlertText.Controls.Add(Me.btnDelete)
        Me.gbAlertText.Location = New System.Drawing.Point(12, 218)
        Me.gbAlertText.Name = "gbAlertText"
        Me.gbAlertText.Size = New System.Drawing.Size(640, 174)
        Me.gbAlertText.TabIndex = 1
        Me.gbAlertText.TabStop = False
        Me.gbAlertText.Text = "Alert Text"
        '
        'txtAlertText
        '
        Me.txtAlertText.Location = New System.Drawing.Point(7, 20)
        Me.txtAlertText.Multiline = True
        Me.txtAlertText.Name = "txtAlertText"
        Me.txtAlertText.ReadOnly = True
        Me.txtAlertText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAlertText.Size = New System.Drawing.Size(627, 119)
        Me.txtAlertText.TabIndex = 2
        '
        'lblVendorID
        '
        Me.lblVendorID.AutoSize = True
        Me.lblVendorID.Location = New System.Drawing.Point(233, 40)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.Size = New System.Drawing.Size(55, 13)
        Me.lblVendorID.TabIndex = 0
        Me.lblVendorID.Text = "Vendor ID"
        '
        'lblStampNum
        '
        Me.lblStampNum.AutoSize = True
        Me.lblStampNum.Location = New System.Drawing.Point(17, 40)
        Me.lblStampNum.Name = "lblStampNum"
        Me.lblStampNum.Size = New System.Drawing.Size(77, 13)
        Me.lblStampNum.TabIndex = 0
        Me.lblStampNum.Text = "Stamp Number"
        Me.lblStampNum.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVendorName
        '
        Me.lblVendorName.AutoSize = True
        Me.lblVendorName.Location = New System.Drawing.Point(22, 15)
        Me.lblVendorName.Name = "lblVendorName"
        Me.lblVendorName.Size = New System.Drawing.Size(72, 13)
        Me.lblVendorName.TabIndex = 0
        Me.lblVendorName.Text = "Vendor Name"
        Me.lblVendorName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnHide
        '
        Me.btnHide.Location = New System.Drawing.Point(12, 405)
        Me.btnHide.Name = "btnHide"
        Me.btnHide.Size = New System.Drawing.Size(75, 23)
        Me.btnHide.TabIndex = 4
        Me.btnHide.Text = "&Hide Alert"
        Me.btnHide.UseVisualStyleBackColor = True
        '
        'lblVendorIDVal
        '
        Me.lblVendorIDVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorIDVal.Location = New System.Drawing.Point(294, 40)
        Me.lblVendorIDVal.Name = "lblVendorIDVal"
        Me.lblVendorIDVal.Size = New System.Drawing.Size(89, 13)
        Me.lblVendorIDVal.TabIndex = 0
        '
        'lblStampNumVal
        '
        Me.lblStampNumVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStampNumVal.Location = New System.Drawing.Point(100, 40)
        Me.lblStampNumVal.Name = "lblStampNumVal"
        Me.lblStampNumVal.Size = New System.Drawing.Size(89, 13)
        Me.lblStampNumVal.TabIndex = 0
        '
        'lblVendorNameValue
        '
        Me.lblVendorNameValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorNameValue.Location = New System.Drawing.Point(100, 15)
        Me.lblVendorNameValue.Name = "lblVendorNameValue"
        Me.lblVendorNameValue.Size = New System.Drawing.Size(331, 13)
        Me.lblVendorNameValue.TabIndex = 0
        '
        'frmVendorAlertsDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(664, 440)
        Me.Controls.Add(Me.lblVendorIDVal)
        Me.Controls.Add(Me.lblStampNumVal)
        Me.Controls.Add(Me.lblVendorNameValue)
        Me.Controls.Add(Me.btnHide)
        Me.Controls.Add(Me.lblVendorID)
        Me.Controls.Add(Me.lblStampNum)
        Me.Controls.Add(Me.lblVendorName)
        Me.Controls.Add(Me.gbAlertText)
        Me.Controls.Add(Me.gbPreviouslyDefinedAlerts)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVendorAlertsDisplay"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Display Alerts"
        Me.gbPreviouslyDefinedAlerts.ResumeLayout(False)
        CType(Me.dgvAlerts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAlertText.ResumeLayout(False)
        Me.gbAlertText.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbPreviouslyDefinedAlerts As System.Windows.Forms.GroupBox
    Friend WithEvents dgvAlerts As System.Windows.Forms.DataGridView
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents gbAlertText As System.Windows.Forms.GroupBox
    Friend WithEvents txtAlertText As System.Windows.Forms.TextBox
    Friend WithEvents lblVendorID As System.Windows.Forms.Label
    Friend WithEvents lblStampNum As System.Windows.Forms.Label
    Friend WithEvents lblVendorName As System.Windows.Forms.Label
    Friend WithEvents btnHide As System.Windows.Forms.Button
    Friend WithEvents lblVendorIDVal As System.Windows.Forms.Label
    Friend WithEvents lblStampNumVal As System.Windows.Forms.Label
    Friend WithEvents lblVendorNameValue As System.Windows.Forms.Label
End Class
