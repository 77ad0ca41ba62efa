<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComplianceBuyPackageManagement
    Inherits DRALENIA.BPDS.Windows.Forms.Form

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
        Me.rbUpdate = New System.Windows.Forms.RadioButton
        Me.rbSaveAs = New System.Windows.Forms.RadioButton
        Me.txtSaveAs = New System.Windows.Forms.TextBox
        Me.rbDelete = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblUpdateName = New System.Windows.Forms.Label
        Me.lblDeleteName = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'rbUpdate
        '
        Me.rbUpdate.AutoSize = True
        Me.rbUpdate.Location = New System.Drawing.Point(12, 12)
        Me.rbUpdate.Name = "rbUpdate"
        Me.rbUpdate.Size = New System.Drawing.Size(60, 17)
        Me.rbUpdate.TabIndex = 0
        Me.rbUpdate.TabStop = True
        Me.rbUpdate.Text = "Update"
        Me.rbUpdate.UseVisualStyleBackColor = True
        '
        'rbSaveAs
        '
        Me.rbSaveAs.AutoSize = True
        Me.rbSaveAs.Location = New System.Drawing.Point(12, 35)
        Me.rbSaveAs.Name = "rbSaveAs"
        Me.rbSaveAs.Size = New System.Drawing.Size(67, 17)
        Me.rbSaveAs.TabIndex = 1
        Me.rbSaveAs.TabStop = True
        Me.rbSaveAs.Text = "Save as "
        Me.rbSaveAs.UseVisualStyleBackColor = True
        '
        'txtSaveAs
        '
        Me.txtSaveAs.Location = New System.Drawing.Point(85, 34)
        Me.txtSaveAs.MaxLength = 50
        Me.txtSaveAs.Name = "txtSaveAs"
        Me.txtSaveAs.Size = New System.Drawing.Size(150, 20)
        Me.txtSaveAs.TabIndex = 2
        '
        'rbDelete
        '
        Me.rbDelete.AutoSize = True
        Me.rbDelete.Location = New System.Drawing.Point(12, 58)
        Me.rbDelete.Name = "rbDelete"
        Me.rbDelete.Size = New System.Drawing.Size(56, 17)
        Me.rbDelete.TabIndex = 3
        Me.rbDelete.TabStop = True
        Me.rbDelete.Text = "Delete"
        Me.rbDelete.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(81, 84)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(162, 84)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblUpdateName
        '
        Me.lblUpdateName.AutoSize = True
        Me.lblUpdateName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblUpdateName.Location = New System.Drawing.Point(82, 14)
        Me.lblUpdateName.Name = "lblUpdateName"
        Me.lblUpdateName.Size = New System.Drawing.Size(0, 13)
        Me.lblUpdateName.TabIndex = 6
        '
        'lblDeleteName
        '
        Me.lblDeleteName.AutoSize = True
        Me.lblDeleteName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDeleteName.Location = New System.Drawing.Point(82, 60)
        Me.lblDeleteName.Name = "lblDeleteName"
        Me.lblDeleteName.Size = New System.Drawing.Size(0, 13)
        Me.lblDeleteName.TabIndex = 7
        '
        'frmComplianceBuyPackageManagement
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(249, 119)
        Me.Controls.Add(Me.lblDeleteName)
        Me.Controls.Add(Me.lblUpdateName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.rbDelete)
        Me.Controls.Add(Me.txtSaveAs)
        Me.Controls.Add(Me.rbSaveAs)
        Me.Controls.Add(Me.rbUpdate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmComplianceBuyPackageManagement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Package Management"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rbUpdate As System.Windows.Forms.RadioButton
    Friend WithEvents rbSaveAs As System.Windows.Forms.RadioButton
    Friend WithEvents txtSaveAs As System.Windows.Forms.TextBox
    Friend WithEvents rbDelete As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblUpdateName As System.Windows.Forms.Label
    Friend WithEvents lblDeleteName As System.Windows.Forms.Label
End Class
