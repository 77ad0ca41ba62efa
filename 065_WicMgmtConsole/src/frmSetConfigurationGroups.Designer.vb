<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetConfigurationGroups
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetConfigurationGroups))
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDetails = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.gbConfigurationGroupsList = New System.Windows.Forms.GroupBox
        Me.dgvConfigurationGroups = New System.Windows.Forms.DataGridView
        Me.ConfigurationGroupName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IsActive = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.gbConfigurationGroupsList.SuspendLayout()
        CType(Me.dgvConfigurationGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(402, 250)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 24
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnDetails
        '
        Me.btnDetails.Location = New System.Drawing.Point(287, 181)
        Me.btnDetails.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(75, 23)
        Me.btnDetails.TabIndex = 25
        Me.btnDetails.Text = "De&tails"
        Me.btnDetails.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(105, 180)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(2)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 27
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(14, 180)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 26
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(196, 181)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 28
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'gbConfigurationGroupsList
        '
        Me.gbConfigurationGroupsList.Controls.Add(Me.dgvConfigurationGroups)
        Me.gbConfigurationGroupsList.Controls.Add(Me.btnDelete)
        Me.gbConfigurationGroupsList.Controls.Add(Me.btnAdd)
        Me.gbConfigurationGroupsList.Controls.Add(Me.btnDetails)
        Me.gbConfigurationGroupsList.Controls.Add(Me.btnEdit)
        Me.gbConfigurationGroupsList.Location = New System.Drawing.Point(12, 12)
        Me.gbConfigurationGroupsList.Name = "gbConfigurationGroupsList"
        Me.gbConfigurationGroupsList.Size = New System.Drawing.Size(465, 220)
        Me.gbConfigurationGroupsList.TabIndex = 29
        Me.gbConfigurationGroupsList.TabStop = False
        Me.gbConfigurationGroupsList.Text = "Configuration Groups"
        '
        'dgvConfigurationGroups
        '
        Me.dgvConfigurationGroups.AllowUserToAddRows = False
        Me.dgvConfigurationGroups.AllowUserToDeleteRows = False
        Me.dgvConfigurationGroups.AllowUserToResizeRows = False
        Me.dgvConfigurationGroups.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvConfigurationGroups.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ConfigurationGroupName, Me.IsActive})
        Me.dgvConfigurationGroups.Location = New System.Drawing.Point(14, 19)
        Me.dgvConfigurationGroups.MultiSelect = False
        Me.dgvConfigurationGroups.Name = "dgvConfigurationGroups"
        Me.dgvConfigurationGroups.ReadOnly = True
        Me.dgvConfigurationGroups.RowHeadersVisible = False
        Me.dgvConfigurationGroups.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvConfigurationGroups.Size = New System.Drawing.Size(439, 150)
        Me.dgvConfigurationGroups.TabIndex = 29
        '
        'ConfigurationGroupName
        '
        Me.ConfigurationGroupName.HeaderText = "Name"
        Me.ConfigurationGroupName.MinimumWidth = 200
        Me.ConfigurationGroupName.Name = "ConfigurationGroupName"
        Me.ConfigurationGroupName.ReadOnly = True
        Me.ConfigurationGroupName.Width = 200
        '
        'IsActive
        '
        Me.IsActive.HeaderText = "Active"
        Me.IsActive.MinimumWidth = 50
        Me.IsActive.Name = "IsActive"
        Me.IsActive.ReadOnly = True
        Me.IsActive.Width = 50
        '
        'frmSetConfigurationGroups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(489, 285)
        Me.Controls.Add(Me.gbConfigurationGroupsList)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetConfigurationGroups"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Set Configuration Groups"
        Me.gbConfigurationGroupsList.ResumeLayout(False)
        CType(Me.dgvConfigurationGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents gbConfigurationGroupsList As System.Windows.Forms.GroupBox
    Friend WithEvents dgvConfigurationGroups As System.Windows.Forms.DataGridView
    Friend WithEvents ConfigurationGroupName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsActive As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
