<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCompleteComplianceBuy
    Inherits WIC.Windows.Vendor.frmDialogBase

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.picHighRisk = New System.Windows.Forms.PictureBox
        Me.pnlAudits = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblHighRiskDate = New System.Windows.Forms.Label
        Me.lblHighRiskStaff = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.picAudits = New System.Windows.Forms.PictureBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.picOtherActivities = New System.Windows.Forms.PictureBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.chkReferred = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.lstAgencies = New System.Windows.Forms.ListBox
        Me.pnlOtherActivities = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblHighRiskReasons = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.picHighRisk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAudits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOtherActivities, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'picHighRisk
        '
        Me.picHighRisk.Location = New System.Drawing.Point(12, 12)
        Me.picHighRisk.Name = "picHighRisk"
        Me.picHighRisk.Size = New System.Drawing.Size(28, 28)
        Me.picHighRisk.TabIndex = 12
        Me.picHighRisk.TabStop = False
        '
        'pnlAudits
        '
        Me.pnlAudits.AutoScroll = True
        Me.pnlAudits.ForeColor = System.Drawing.SystemColors.Highlight
        Me.pnlAudits.Location = New System.Drawing.Point(55, 122)
        Me.pnlAudits.Name = "pnlAudits"
        Me.pnlAudits.Size = New System.Drawing.Size(372, 83)
        Me.pnlAudits.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(52, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(375, 28)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "High Risk Indicators"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(52, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 19)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Date"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHighRiskDate
        '
        Me.lblHighRiskDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighRiskDate.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHighRiskDate.Location = New System.Drawing.Point(94, 40)
        Me.lblHighRiskDate.Name = "lblHighRiskDate"
        Me.lblHighRiskDate.Size = New System.Drawing.Size(105, 19)
        Me.lblHighRiskDate.TabIndex = 16
        Me.lblHighRiskDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHighRiskStaff
        '
        Me.lblHighRiskStaff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighRiskStaff.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHighRiskStaff.Location = New System.Drawing.Point(94, 59)
        Me.lblHighRiskStaff.Name = "lblHighRiskStaff"
        Me.lblHighRiskStaff.Size = New System.Drawing.Size(105, 19)
        Me.lblHighRiskStaff.TabIndex = 18
        Me.lblHighRiskStaff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(52, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 19)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Staff"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(52, 91)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(375, 28)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Inventory Audits and Compliance Buys"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picAudits
        '
        Me.picAudits.Location = New System.Drawing.Point(12, 91)
        Me.picAudits.Name = "picAudits"
        Me.picAudits.Size = New System.Drawing.Size(28, 28)
        Me.picAudits.TabIndex = 20
        Me.picAudits.TabStop = False
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(52, 208)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(375, 28)
        Me.Label37.TabIndex = 30
        Me.Label37.Text = "Other Activities"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picOtherActivities
        '
        Me.picOtherActivities.Location = New System.Drawing.Point(12, 208)
        Me.picOtherActivities.Name = "picOtherActivities"
        Me.picOtherActivities.Size = New System.Drawing.Size(28, 28)
        Me.picOtherActivities.TabIndex = 29
        Me.picOtherActivities.TabStop = False
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(30, 342)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(169, 19)
        Me.Label38.TabIndex = 36
        Me.Label38.Text = "Investigation Status"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Location = New System.Drawing.Point(33, 365)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(166, 21)
        Me.cboStatus.TabIndex = 37
        '
        'chkReferred
        '
        Me.chkReferred.AutoSize = True
        Me.chkReferred.Location = New System.Drawing.Point(208, 344)
        Me.chkReferred.Name = "chkReferred"
        Me.chkReferred.Size = New System.Drawing.Size(165, 17)
        Me.chkReferred.TabIndex = 38
        Me.chkReferred.Text = "Refer to another Organization"
        Me.chkReferred.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(224, 438)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 41
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(93, 438)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(125, 23)
        Me.btnClose.TabIndex = 40
        Me.btnClose.Text = "Close Investigation"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lstAgencies
        '
        Me.lstAgencies.FormattingEnabled = True
        Me.lstAgencies.Location = New System.Drawing.Point(208, 365)
        Me.lstAgencies.Name = "lstAgencies"
        Me.lstAgencies.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstAgencies.Size = New System.Drawing.Size(166, 56)
        Me.lstAgencies.TabIndex = 39
        '
        'pnlOtherActivities
        '
        Me.pnlOtherActivities.AutoScroll = True
        Me.pnlOtherActivities.ForeColor = System.Drawing.SystemColors.Highlight
        Me.pnlOtherActivities.Location = New System.Drawing.Point(55, 239)
        Me.pnlOtherActivities.Name = "pnlOtherActivities"
        Me.pnlOtherActivities.Size = New System.Drawing.Size(372, 83)
        Me.pnlOtherActivities.TabIndex = 42
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.lblHighRiskReasons)
        Me.Panel1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Panel1.Location = New System.Drawing.Point(208, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(219, 48)
        Me.Panel1.TabIndex = 43
        '
        'lblHighRiskReasons
        '
        Me.lblHighRiskReasons.AutoSize = True
        Me.lblHighRiskReasons.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHighRiskReasons.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighRiskReasons.Location = New System.Drawing.Point(0, 0)
        Me.lblHighRiskReasons.MaximumSize = New System.Drawing.Size(219, 0)
        Me.lblHighRiskReasons.Name = "lblHighRiskReasons"
        Me.lblHighRiskReasons.Size = New System.Drawing.Size(0, 13)
        Me.lblHighRiskReasons.TabIndex = 19
        '
        'frmCompleteComplianceBuy
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(439, 473)
        Me.Controls.Add(Me.picHighRisk)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblHighRiskDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblHighRiskStaff)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.picAudits)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.pnlAudits)
        Me.Controls.Add(Me.picOtherActivities)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.pnlOtherActivities)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.chkReferred)
        Me.Controls.Add(Me.cboStatus)
        Me.Controls.Add(Me.lstAgencies)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Location = New System.Drawing.Point(0, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCompleteComplianceBuy"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Finish Compliance Investigation"
        CType(Me.picHighRisk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAudits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOtherActivities, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picHighRisk As System.Windows.Forms.PictureBox
    Friend WithEvents pnlAudits As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblHighRiskDate As System.Windows.Forms.Label
    Friend WithEvents lblHighRiskStaff As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents picAudits As System.Windows.Forms.PictureBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents picOtherActivities As System.Windows.Forms.PictureBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents chkReferred As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lstAgencies As System.Windows.Forms.ListBox
    Friend WithEvents pnlOtherActivities As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblHighRiskReasons As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
