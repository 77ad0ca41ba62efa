<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlGeographicAreaWizardStep1
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Me.grpGeographicAreas = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgvGeographicAreas = New WIC.Windows.Common.EditableDataGridView
        Me.radCustom = New System.Windows.Forms.RadioButton
        Me.radZipCounty = New System.Windows.Forms.RadioButton
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grpGroupingOptions = New WIC.Windows.Common.GroupBox(Me.components)
        Me.grpGeographicAreas.SuspendLayout()
        CType(Me.dgvGeographicAreas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGroupingOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpGeographicAreas
        '
        Me.grpGeographicAreas.Controls.Add(Me.dgvGeographicAreas)
        Me.grpGeographicAreas.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpGeographicAreas.Location = New System.Drawing.Point(200, 82)
        Me.grpGeographicAreas.Name = "grpGeographicAreas"
        Me.grpGeographicAreas.Size = New System.Drawing.Size(606, 356)
        Me.grpGeographicAreas.TabIndex = 1
        Me.grpGeographicAreas.TabStop = False
        Me.grpGeographicAreas.Text = "Geographic Areas"
        '
        'dgvGeographicAreas
        '
        Me.dgvGeographicAreas.AllowUserToResizeColumns = True
        Me.dgvGeographicAreas.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgvGeographicAreas.Location = New System.Drawing.Point(10, 19)
        Me.dgvGeographicAreas.Name = "dgvGeographicAreas"
        Me.dgvGeographicAreas.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvGeographicAreas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvGeographicAreas.ShowCellErrors = False
        Me.dgvGeographicAreas.Size = New System.Drawing.Size(584, 325)
        Me.dgvGeographicAreas.SuppressDataErrors = False
        Me.dgvGeographicAreas.TabIndex = 15
        Me.dgvGeographicAreas.Tag = "GeographicAreas"
        '
        'radCustom
        '
        Me.radCustom.AutoSize = True
        Me.radCustom.Location = New System.Drawing.Point(10, 44)
        Me.radCustom.Name = "radCustom"
        Me.radCustom.Size = New System.Drawing.Size(130, 17)
        Me.radCustom.TabIndex = 11
        Me.radCustom.TabStop = True
        Me.radCustom.Text = "Custom Defined Areas"
        Me.radCustom.UseVisualStyleBackColor = True
        '
        'radZipCounty
        '
        Me.radZipCounty.AutoSize = True
        Me.radZipCounty.Location = New System.Drawing.Point(10, 19)
        Me.radZipCounty.Name = "radZipCounty"
        Me.radZipCounty.Size = New System.Drawing.Size(121, 17)
        Me.radZipCounty.TabIndex = 10
        Me.radZipCounty.TabStop = True
        Me.radZipCounty.Text = "ZIP Codes/Counties"
        Me.radZipCounty.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Area Name"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'grpGroupingOptions
        '
        Me.grpGroupingOptions.Controls.Add(Me.radZipCounty)
        Me.grpGroupingOptions.Controls.Add(Me.radCustom)
        Me.grpGroupingOptions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpGroupingOptions.Location = New System.Drawing.Point(200, 8)
        Me.grpGroupingOptions.Name = "grpGroupingOptions"
        Me.grpGroupingOptions.Size = New System.Drawing.Size(200, 64)
        Me.grpGroupingOptions.TabIndex = 0
        Me.grpGroupingOptions.TabStop = False
        Me.grpGroupingOptions.Text = "Choose Area Grouping Option"
        '
        'ctlGeographicAreaWizardStep1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpGroupingOptions)
        Me.Controls.Add(Me.grpGeographicAreas)
        Me.Name = "ctlGeographicAreaWizardStep1"
        Me.Size = New System.Drawing.Size(1000, 475)
        Me.grpGeographicAreas.ResumeLayout(False)
        CType(Me.dgvGeographicAreas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGroupingOptions.ResumeLayout(False)
        Me.grpGroupingOptions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvGeographicAreas As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents radCustom As System.Windows.Forms.RadioButton
    Friend WithEvents radZipCounty As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grpGeographicAreas As WIC.Windows.Common.GroupBox
    Friend WithEvents grpGroupingOptions As WIC.Windows.Common.GroupBox

End Class
