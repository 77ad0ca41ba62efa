<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaintainMonitoringResourcesAddNew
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
        Me.btnCancel = New WIC.Windows.Common.NavigableButton
        Me.btnOK = New WIC.Windows.Common.NavigableButton
        Me.grpResources = New System.Windows.Forms.GroupBox
        Me.pnlResource = New System.Windows.Forms.Panel
        Me.rdoStaff = New System.Windows.Forms.RadioButton
        Me.rdoGroup = New System.Windows.Forms.RadioButton
        Me.rdoIndividual = New System.Windows.Forms.RadioButton
        Me.chkIsActive = New WIC.Windows.Common.NavigableCheckbox
        Me.txtGroup = New WIC.Windows.Common.NavigableTextBox
        Me.txtIndividual = New WIC.Windows.Common.NavigableTextBox
        Me.cboStaff = New System.Windows.Forms.ComboBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpResources.SuspendLayout()
        Me.pnlResource.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnCancel.Image = Nothing
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(601, 161)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnOK.Image = Nothing
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.Location = New System.Drawing.Point(509, 161)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpResources
        '
        Me.grpResources.Controls.Add(Me.pnlResource)
        Me.grpResources.Controls.Add(Me.chkIsActive)
        Me.grpResources.Controls.Add(Me.txtGroup)
        Me.grpResources.Controls.Add(Me.txtIndividual)
        Me.grpResources.Controls.Add(Me.cboStaff)
        Me.grpResources.Location = New System.Drawing.Point(9, 4)
        Me.grpResources.Name = "grpResources"
        Me.grpResources.Size = New System.Drawing.Size(667, 150)
        Me.grpResources.TabIndex = 3
        Me.grpResources.TabStop = False
        Me.grpResources.Text = "Resource"
        '
        'pnlResource
        '
        Me.pnlResource.Controls.Add(Me.rdoStaff)
        Me.pnlResource.Controls.Add(Me.rdoGroup)
        Me.pnlResource.Controls.Add(Me.rdoIndividual)
        Me.pnlResource.Location = New System.Drawing.Point(17, 26)
        Me.pnlResource.Name = "pnlResource"
        Me.pnlResource.Size = New System.Drawing.Size(183, 95)
        Me.pnlResource.TabIndex = 1
        Me.pnlResource.Tag = "ResourceTypeId"
        '
        'rdoStaff
        '
        Me.rdoStaff.AutoSize = True
        Me.rdoStaff.Location = New System.Drawing.Point(2, 3)
        Me.rdoStaff.Name = "rdoStaff"
        Me.rdoStaff.Size = New System.Drawing.Size(75, 17)
        Me.rdoStaff.TabIndex = 1
        Me.rdoStaff.TabStop = True
        Me.rdoStaff.Tag = "S"
        Me.rdoStaff.Text = "State Staff"
        Me.rdoStaff.UseVisualStyleBackColor = True
        '
        'rdoGroup
        '
        Me.rdoGroup.AutoSize = True
        Me.rdoGroup.Location = New System.Drawing.Point(2, 69)
        Me.rdoGroup.Name = "rdoGroup"
        Me.rdoGroup.Size = New System.Drawing.Size(167, 17)
        Me.rdoGroup.TabIndex = 3
        Me.rdoGroup.TabStop = True
        Me.rdoGroup.Tag = "G"
        Me.rdoGroup.Text = "Group or Outside Organization"
        Me.rdoGroup.UseVisualStyleBackColor = True
        '
        'rdoIndividual
        '
        Me.rdoIndividual.AutoSize = True
        Me.rdoIndividual.Location = New System.Drawing.Point(2, 36)
        Me.rdoIndividual.Name = "rdoIndividual"
        Me.rdoIndividual.Size = New System.Drawing.Size(70, 17)
        Me.rdoIndividual.TabIndex = 2
        Me.rdoIndividual.TabStop = True
        Me.rdoIndividual.Tag = "I"
        Me.rdoIndividual.Text = "Individual"
        Me.rdoIndividual.UseVisualStyleBackColor = True
        '
        'chkIsActive
        '
        Me.chkIsActive.AutoSize = True
        Me.chkIsActive.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.chkIsActive.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkIsActive.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIsActive.Location = New System.Drawing.Point(204, 123)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkIsActive.Size = New System.Drawing.Size(56, 17)
        Me.chkIsActive.TabIndex = 7
        Me.chkIsActive.Tag = "IsActive"
        Me.chkIsActive.Text = "Active"
        Me.chkIsActive.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGroup
        '
        Me.txtGroup.BackColor = System.Drawing.SystemColors.Window
        Me.txtGroup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGroup.Location = New System.Drawing.Point(204, 92)
        Me.txtGroup.MaxLength = 101
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.ReadOnly = True
        Me.txtGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGroup.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtGroup.Size = New System.Drawing.Size(443, 20)
        Me.txtGroup.TabIndex = 6
        Me.txtGroup.Tag = "GroupName"
        Me.txtGroup.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtIndividual
        '
        Me.txtIndividual.BackColor = System.Drawing.SystemColors.Window
        Me.txtIndividual.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIndividual.Location = New System.Drawing.Point(205, 59)
        Me.txtIndividual.MaxLength = 101
        Me.txtIndividual.Name = "txtIndividual"
        Me.txtIndividual.ReadOnly = True
        Me.txtIndividual.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIndividual.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtIndividual.Size = New System.Drawing.Size(442, 20)
        Me.txtIndividual.TabIndex = 5
        Me.txtIndividual.Tag = "IndividualName"
        Me.txtIndividual.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'cboStaff
        '
        Me.cboStaff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStaff.FormattingEnabled = True
        Me.cboStaff.Location = New System.Drawing.Point(206, 26)
        Me.cboStaff.Name = "cboStaff"
        Me.cboStaff.Size = New System.Drawing.Size(441, 21)
        Me.cboStaff.TabIndex = 4
        Me.cboStaff.Tag = "UserId"
        '
        'frmMaintainMonitoringResourcesAddNew
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(685, 198)
        Me.Controls.Add(Me.grpResources)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMaintainMonitoringResourcesAddNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmMaintainMonitoringResourcesAddNew"
        Me.grpResources.ResumeLayout(False)
        Me.grpResources.PerformLayout()
        Me.pnlResource.ResumeLayout(False)
        Me.pnlResource.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As WIC.Windows.Common.NavigableButton
    Friend WithEvents btnOK As WIC.Windows.Common.NavigableButton
    Friend WithEvents grpResources As System.Windows.Forms.GroupBox
    Friend WithEvents rdoStaff As System.Windows.Forms.RadioButton
    Friend WithEvents txtGroup As WIC.Windows.Common.NavigableTextBox
    Friend WithEvents txtIndividual As WIC.Windows.Common.NavigableTextBox
    Friend WithEvents cboStaff As System.Windows.Forms.ComboBox
    Friend WithEvents chkIsActive As WIC.Windows.Common.NavigableCheckbox
    Friend WithEvents rdoGroup As System.Windows.Forms.RadioButton
    Friend WithEvents rdoIndividual As System.Windows.Forms.RadioButton
    Friend WithEvents pnlResource As System.Windows.Forms.Panel
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
