<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigureMIMETOClinics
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigureMIMETOClinics))
        Me.btnConfigurationGroups = New System.Windows.Forms.Button
        Me.dgvMIMETOClinics = New System.Windows.Forms.DataGridView
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LockCheckedOutClinics = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ConfigurationGroup = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.gbMIMETOClinics = New System.Windows.Forms.GroupBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.dgvMIMETOClinics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMIMETOClinics.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnConfigurationGroups
        '
        Me.btnConfigurationGroups.Location = New System.Drawing.Point(12, 284)
        Me.btnConfigurationGroups.Margin = New System.Windows.Forms.Padding(2)
        Me.btnConfigurationGroups.Name = "btnConfigurationGroups"
        Me.btnConfigurationGroups.Size = New System.Drawing.Size(146, 23)
        Me.btnConfigurationGroups.TabIndex = 20
        Me.btnConfigurationGroups.Text = "&Set Configuration Groups"
        Me.btnConfigurationGroups.UseVisualStyleBackColor = True
        '
        'dgvMIMETOClinics
        '
        Me.dgvMIMETOClinics.AllowUserToDeleteRows = False
        Me.dgvMIMETOClinics.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgvMIMETOClinics.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMIMETOClinics.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column8, Me.Column9, Me.LockCheckedOutClinics, Me.ConfigurationGroup})
        Me.dgvMIMETOClinics.Location = New System.Drawing.Point(5, 18)
        Me.dgvMIMETOClinics.Margin = New System.Windows.Forms.Padding(2)
        Me.dgvMIMETOClinics.Name = "dgvMIMETOClinics"
        Me.dgvMIMETOClinics.RowHeadersVisible = False
        Me.dgvMIMETOClinics.RowTemplate.Height = 24
        Me.dgvMIMETOClinics.Size = New System.Drawing.Size(788, 244)
        Me.dgvMIMETOClinics.TabIndex = 0
        '
        'Column8
        '
        Me.Column8.FillWeight = 200.0!
        Me.Column8.HeaderText = "Agency"
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 150
        '
        'Column9
        '
        Me.Column9.FillWeight = 200.0!
        Me.Column9.HeaderText = "Clinic"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 150
        '
        'LockCheckedOutClinics
        '
        Me.LockCheckedOutClinics.HeaderText = "Lock Checked Out Clinic"
        Me.LockCheckedOutClinics.Name = "LockCheckedOutClinics"
        Me.LockCheckedOutClinics.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LockCheckedOutClinics.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ConfigurationGroup
        '
        Me.ConfigurationGroup.HeaderText = "Configuration Group"
        Me.ConfigurationGroup.Items.AddRange(New Object() {"All", "Last Certification", "Last 2 Certs"})
        Me.ConfigurationGroup.Name = "ConfigurationGroup"
        Me.ConfigurationGroup.Width = 200
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(656, 284)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(2)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 34
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(735, 284)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 35
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.FillWeight = 200.0!
        Me.DataGridViewTextBoxColumn1.HeaderText = "Agency"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 150
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.FillWeight = 200.0!
        Me.DataGridViewTextBoxColumn2.HeaderText = "Clinic"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 150
        '
        'gbMIMETOClinics
        '
        Me.gbMIMETOClinics.Controls.Add(Me.dgvMIMETOClinics)
        Me.gbMIMETOClinics.Location = New System.Drawing.Point(12, 12)
        Me.gbMIMETOClinics.Name = "gbMIMETOClinics"
        Me.gbMIMETOClinics.Size = New System.Drawing.Size(798, 267)
        Me.gbMIMETOClinics.TabIndex = 36
        Me.gbMIMETOClinics.TabStop = False
        Me.gbMIMETOClinics.Text = "MIMETO Clinics"
        '
        'frmConfigureMIMETOClinics
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(817, 323)
        Me.Controls.Add(Me.gbMIMETOClinics)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnConfigurationGroups)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigureMIMETOClinics"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configure MIMETO Clinics"
        CType(Me.dgvMIMETOClinics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMIMETOClinics.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvMIMETOClinics As System.Windows.Forms.DataGridView
    Friend WithEvents btnConfigurationGroups As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gbMIMETOClinics As System.Windows.Forms.GroupBox
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LockCheckedOutClinics As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ConfigurationGroup As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
