<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvAud_FIs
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
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.lblHeading = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblPeriod = New System.Windows.Forms.Label
        Me.lblStampNumberText = New System.Windows.Forms.Label
        Me.lblStampNumber = New System.Windows.Forms.Label
        Me.lblVendorIDText = New System.Windows.Forms.Label
        Me.lblVendorID = New System.Windows.Forms.Label
        Me.lblVendorText = New System.Windows.Forms.Label
        Me.lblVendor = New System.Windows.Forms.Label
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(919, 413)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(835, 413)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "OK"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'dgv
        '
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(4, 4)
        Me.dgv.Name = "dgv"
        Me.dgv.Size = New System.Drawing.Size(974, 304)
        Me.dgv.TabIndex = 0
        '
        'lblHeading
        '
        Me.lblHeading.AutoSize = True
        Me.lblHeading.Location = New System.Drawing.Point(12, 60)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(111, 13)
        Me.lblHeading.TabIndex = 25
        Me.lblHeading.Text = "Inventory Audit Period"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(6, 76)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(988, 331)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Benefits Redeemed"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgv)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(3, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel1.Size = New System.Drawing.Size(982, 312)
        Me.Panel1.TabIndex = 0
        '
        'lblPeriod
        '
        Me.lblPeriod.AutoSize = True
        Me.lblPeriod.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPeriod.Location = New System.Drawing.Point(129, 60)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(50, 13)
        Me.lblPeriod.TabIndex = 27
        Me.lblPeriod.Text = "xxxx-xxxx"
        '
        'lblStampNumberText
        '
        Me.lblStampNumberText.AutoSize = True
        Me.lblStampNumberText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStampNumberText.Location = New System.Drawing.Point(95, 35)
        Me.lblStampNumberText.Name = "lblStampNumberText"
        Me.lblStampNumberText.Size = New System.Drawing.Size(37, 13)
        Me.lblStampNumberText.TabIndex = 33
        Me.lblStampNumberText.Text = "Stamp"
        '
        'lblStampNumber
        '
        Me.lblStampNumber.AutoSize = True
        Me.lblStampNumber.Location = New System.Drawing.Point(12, 35)
        Me.lblStampNumber.Name = "lblStampNumber"
        Me.lblStampNumber.Size = New System.Drawing.Size(77, 13)
        Me.lblStampNumber.TabIndex = 32
        Me.lblStampNumber.Text = "Stamp Number"
        '
        'lblVendorIDText
        '
        Me.lblVendorIDText.AutoSize = True
        Me.lblVendorIDText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorIDText.Location = New System.Drawing.Point(212, 35)
        Me.lblVendorIDText.Name = "lblVendorIDText"
        Me.lblVendorIDText.Size = New System.Drawing.Size(52, 13)
        Me.lblVendorIDText.TabIndex = 31
        Me.lblVendorIDText.Text = "VendorID"
        '
        'lblVendorID
        '
        Me.lblVendorID.AutoSize = True
        Me.lblVendorID.Location = New System.Drawing.Point(151, 35)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.Size = New System.Drawing.Size(55, 13)
        Me.lblVendorID.TabIndex = 30
        Me.lblVendorID.Text = "Vendor ID"
        '
        'lblVendorText
        '
        Me.lblVendorText.AutoSize = True
        Me.lblVendorText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorText.Location = New System.Drawing.Point(95, 9)
        Me.lblVendorText.Name = "lblVendorText"
        Me.lblVendorText.Size = New System.Drawing.Size(41, 13)
        Me.lblVendorText.TabIndex = 29
        Me.lblVendorText.Text = "Vendor"
        '
        'lblVendor
        '
        Me.lblVendor.AutoSize = True
        Me.lblVendor.Location = New System.Drawing.Point(12, 9)
        Me.lblVendor.Name = "lblVendor"
        Me.lblVendor.Size = New System.Drawing.Size(72, 13)
        Me.lblVendor.TabIndex = 28
        Me.lblVendor.Text = "Vendor Name"
        '
        'frmInvAud_FIs
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(1002, 443)
        Me.Controls.Add(Me.lblStampNumberText)
        Me.Controls.Add(Me.lblStampNumber)
        Me.Controls.Add(Me.lblVendorIDText)
        Me.Controls.Add(Me.lblVendorID)
        Me.Controls.Add(Me.lblVendorText)
        Me.Controls.Add(Me.lblVendor)
        Me.Controls.Add(Me.lblPeriod)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(743, 302)
        Me.Name = "frmInvAud_FIs"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "InvAuditFI"
        Me.Text = "Redemptions"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblPeriod As System.Windows.Forms.Label
    Friend WithEvents lblStampNumberText As System.Windows.Forms.Label
    Friend WithEvents lblStampNumber As System.Windows.Forms.Label
    Friend WithEvents lblVendorIDText As System.Windows.Forms.Label
    Friend WithEvents lblVendorID As System.Windows.Forms.Label
    Friend WithEvents lblVendorText As System.Windows.Forms.Label
    Friend WithEvents lblVendor As System.Windows.Forms.Label
End Class
