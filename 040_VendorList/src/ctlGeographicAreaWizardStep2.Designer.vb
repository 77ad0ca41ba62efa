<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlGeographicAreaWizardStep2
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
		Me.btnRemove = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.btnAdd = New System.Windows.Forms.Button
		Me.lblSelectedArea = New System.Windows.Forms.Label
		Me.grpSelected = New WIC.Windows.Common.GroupBox(Me.components)
		Me.dgvSelectedVendors = New System.Windows.Forms.DataGridView
		Me.grpAvailable = New WIC.Windows.Common.GroupBox(Me.components)
		Me.dgvAllVendors = New System.Windows.Forms.DataGridView
		Me.grpSelected.SuspendLayout()
		CType(Me.dgvSelectedVendors, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.grpAvailable.SuspendLayout()
		CType(Me.dgvAllVendors, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'btnRemove
		'
		Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnRemove.Location = New System.Drawing.Point(480, 277)
		Me.btnRemove.Name = "btnRemove"
		Me.btnRemove.Size = New System.Drawing.Size(34, 34)
		Me.btnRemove.TabIndex = 2
		Me.btnRemove.UseVisualStyleBackColor = True
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(539, 29)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(87, 13)
		Me.Label1.TabIndex = 122
		Me.Label1.Text = "Geographic Area"
		'
		'btnAdd
		'
		Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnAdd.Location = New System.Drawing.Point(480, 222)
		Me.btnAdd.Name = "btnAdd"
		Me.btnAdd.Size = New System.Drawing.Size(34, 34)
		Me.btnAdd.TabIndex = 1
		Me.btnAdd.UseVisualStyleBackColor = True
		'
		'lblSelectedArea
		'
		Me.lblSelectedArea.ForeColor = System.Drawing.SystemColors.Highlight
		Me.lblSelectedArea.Location = New System.Drawing.Point(632, 29)
		Me.lblSelectedArea.Name = "lblSelectedArea"
		Me.lblSelectedArea.Size = New System.Drawing.Size(343, 13)
		Me.lblSelectedArea.TabIndex = 123
		Me.lblSelectedArea.Text = "NORTH CENTRAL"
		'
		'grpSelected
		'
		Me.grpSelected.Controls.Add(Me.dgvSelectedVendors)
		Me.grpSelected.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.grpSelected.Location = New System.Drawing.Point(531, 59)
		Me.grpSelected.Name = "grpSelected"
		Me.grpSelected.Size = New System.Drawing.Size(450, 408)
		Me.grpSelected.TabIndex = 3
		Me.grpSelected.TabStop = False
		Me.grpSelected.Text = "Selected"
		'
		'dgvSelectedVendors
		'
		Me.dgvSelectedVendors.AllowUserToAddRows = False
		Me.dgvSelectedVendors.AllowUserToDeleteRows = False
		Me.dgvSelectedVendors.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
		Me.dgvSelectedVendors.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
		Me.dgvSelectedVendors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dgvSelectedVendors.Location = New System.Drawing.Point(9, 19)
		Me.dgvSelectedVendors.Name = "dgvSelectedVendors"
		Me.dgvSelectedVendors.ReadOnly = True
		Me.dgvSelectedVendors.RowHeadersVisible = False
		Me.dgvSelectedVendors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.dgvSelectedVendors.Size = New System.Drawing.Size(432, 375)
		Me.dgvSelectedVendors.StandardTab = True
		Me.dgvSelectedVendors.TabIndex = 13
		'
		'grpAvailable
		'
		Me.grpAvailable.Controls.Add(Me.dgvAllVendors)
		Me.grpAvailable.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.grpAvailable.Location = New System.Drawing.Point(12, 59)
		Me.grpAvailable.Name = "grpAvailable"
		Me.grpAvailable.Size = New System.Drawing.Size(450, 408)
		Me.grpAvailable.TabIndex = 0
		Me.grpAvailable.TabStop = False
		Me.grpAvailable.Text = "Available"
		'
		'dgvAllVendors
		'
		Me.dgvAllVendors.AllowUserToAddRows = False
		Me.dgvAllVendors.AllowUserToDeleteRows = False
		Me.dgvAllVendors.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
		Me.dgvAllVendors.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
		Me.dgvAllVendors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dgvAllVendors.Location = New System.Drawing.Point(9, 19)
		Me.dgvAllVendors.Name = "dgvAllVendors"
		Me.dgvAllVendors.ReadOnly = True
		Me.dgvAllVendors.RowHeadersVisible = False
		Me.dgvAllVendors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.dgvAllVendors.Size = New System.Drawing.Size(430, 375)
		Me.dgvAllVendors.StandardTab = True
		Me.dgvAllVendors.TabIndex = 10
		'
		'ctlGeographicAreaWizardStep2
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.btnRemove)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.btnAdd)
		Me.Controls.Add(Me.grpSelected)
		Me.Controls.Add(Me.lblSelectedArea)
		Me.Controls.Add(Me.grpAvailable)
		Me.Name = "ctlGeographicAreaWizardStep2"
		Me.Size = New System.Drawing.Size(1000, 475)
		Me.grpSelected.ResumeLayout(False)
		CType(Me.dgvSelectedVendors, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grpAvailable.ResumeLayout(False)
		CType(Me.dgvAllVendors, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents btnRemove As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents btnAdd As System.Windows.Forms.Button
	Friend WithEvents dgvAllVendors As System.Windows.Forms.DataGridView
	Friend WithEvents dgvSelectedVendors As System.Windows.Forms.DataGridView
    Friend WithEvents lblSelectedArea As System.Windows.Forms.Label
	Friend WithEvents grpSelected As WIC.Windows.Common.GroupBox
    Friend WithEvents grpAvailable As WIC.Windows.Common.GroupBox

End Class
