<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaterials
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
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cboWICStatus = New System.Windows.Forms.ComboBox
        Me.lblWICStatus = New System.Windows.Forms.Label
        Me.grpMaterials = New System.Windows.Forms.GroupBox
        Me.dgvMaterials = New WIC.Windows.Common.CustomDataGridView
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpMaterials.SuspendLayout()
        CType(Me.dgvMaterials, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(12, 296)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(62, 23)
        Me.btnEdit.TabIndex = 1
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(86, 296)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(62, 23)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        Me.btnDelete.Visible = False
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(417, 296)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(60, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(490, 296)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cboWICStatus
        '
        Me.cboWICStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWICStatus.FormattingEnabled = True
        Me.cboWICStatus.Location = New System.Drawing.Point(100, 14)
        Me.cboWICStatus.Name = "cboWICStatus"
        Me.cboWICStatus.Size = New System.Drawing.Size(254, 21)
        Me.cboWICStatus.TabIndex = 1
        '
        'lblWICStatus
        '
        Me.lblWICStatus.AutoSize = True
        Me.lblWICStatus.Location = New System.Drawing.Point(15, 17)
        Me.lblWICStatus.Name = "lblWICStatus"
        Me.lblWICStatus.Size = New System.Drawing.Size(73, 13)
        Me.lblWICStatus.TabIndex = 6
        Me.lblWICStatus.Text = "WIC Category"
        '
        'grpMaterials
        '
        Me.grpMaterials.Controls.Add(Me.dgvMaterials)
        Me.grpMaterials.Location = New System.Drawing.Point(12, 51)
        Me.grpMaterials.Name = "grpMaterials"
        Me.grpMaterials.Size = New System.Drawing.Size(575, 231)
        Me.grpMaterials.TabIndex = 7
        Me.grpMaterials.TabStop = False
        Me.grpMaterials.Text = "Materials"
        '
        'dgvMaterials
        '
        Me.dgvMaterials.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMaterials.Location = New System.Drawing.Point(6, 19)
        Me.dgvMaterials.MultiSelect = False
        Me.dgvMaterials.Name = "dgvMaterials"
        Me.dgvMaterials.Size = New System.Drawing.Size(561, 203)
        Me.dgvMaterials.StandardTab = True
        Me.dgvMaterials.TabIndex = 16
        '
        'frmMaterials
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(594, 334)
        Me.Controls.Add(Me.lblWICStatus)
        Me.Controls.Add(Me.cboWICStatus)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.grpMaterials)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMaterials"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Materials Given"
        Me.grpMaterials.ResumeLayout(False)
        CType(Me.dgvMaterials, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboWICStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblWICStatus As System.Windows.Forms.Label
    Friend WithEvents grpMaterials As System.Windows.Forms.GroupBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents dgvMaterials As WIC.Windows.Common.CustomDataGridView
End Class
