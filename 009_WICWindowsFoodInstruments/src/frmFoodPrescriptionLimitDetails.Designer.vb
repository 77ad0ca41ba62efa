<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFoodPrescriptionLimitDetails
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
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblFoodDescription = New System.Windows.Forms.Label
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.lblLimits = New System.Windows.Forms.Label
        Me.lblLimitOrigin = New System.Windows.Forms.Label
        Me.Desc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MaxQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MaxRX = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MaxFPIII = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MaxQtyOnCheck = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MinQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InitialQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IncrementQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RetailPkgQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Distribution = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IsActive = New System.Windows.Forms.DataGridViewCheckBoxColumn
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(684, 402)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "Close"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblFoodDescription
        '
        Me.lblFoodDescription.AutoSize = True
        Me.lblFoodDescription.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFoodDescription.Location = New System.Drawing.Point(3, 0)
        Me.lblFoodDescription.Name = "lblFoodDescription"
        Me.lblFoodDescription.Size = New System.Drawing.Size(125, 13)
        Me.lblFoodDescription.TabIndex = 1
        Me.lblFoodDescription.Text = "Food Description Header"
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToResizeRows = False
        Me.dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Desc, Me.MaxQty, Me.MaxRX, Me.MaxFPIII, Me.MaxQtyOnCheck, Me.MinQty, Me.InitialQty, Me.IncrementQty, Me.RetailPkgQty, Me.Distribution, Me.IsActive})
        Me.dgv.Location = New System.Drawing.Point(12, 222)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(748, 162)
        Me.dgv.TabIndex = 2
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblFoodDescription)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblLimits)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblLimitOrigin)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(12, 12)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(748, 204)
        Me.FlowLayoutPanel1.TabIndex = 3
        '
        'lblLimits
        '
        Me.lblLimits.AutoSize = True
        Me.lblLimits.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLimits.Location = New System.Drawing.Point(3, 13)
        Me.lblLimits.Name = "lblLimits"
        Me.lblLimits.Size = New System.Drawing.Size(33, 13)
        Me.lblLimits.TabIndex = 2
        Me.lblLimits.Text = "Limits"
        '
        'lblLimitOrigin
        '
        Me.lblLimitOrigin.AutoSize = True
        Me.lblLimitOrigin.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLimitOrigin.Location = New System.Drawing.Point(3, 26)
        Me.lblLimitOrigin.Name = "lblLimitOrigin"
        Me.lblLimitOrigin.Size = New System.Drawing.Size(58, 13)
        Me.lblLimitOrigin.TabIndex = 3
        Me.lblLimitOrigin.Text = "Limit Origin"
        '
        'Desc
        '
        Me.Desc.DataPropertyName = "Desc"
        Me.Desc.HeaderText = "Description"
        Me.Desc.Name = "Desc"
        Me.Desc.ReadOnly = True
        Me.Desc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Desc.Width = 140
        '
        'MaxQty
        '
        Me.MaxQty.DataPropertyName = "MaxQty"
        Me.MaxQty.HeaderText = "Max Qty"
        Me.MaxQty.Name = "MaxQty"
        Me.MaxQty.ReadOnly = True
        Me.MaxQty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MaxQty.Width = 56
        '
        'MaxRX
        '
        Me.MaxRX.DataPropertyName = "MaxRX"
        Me.MaxRX.HeaderText = "Max RX"
        Me.MaxRX.Name = "MaxRX"
        Me.MaxRX.ReadOnly = True
        Me.MaxRX.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MaxRX.Width = 56
        '
        'MaxFPIII
        '
        Me.MaxFPIII.DataPropertyName = "MaxFPIII"
        Me.MaxFPIII.HeaderText = "Max FPIII"
        Me.MaxFPIII.Name = "MaxFPIII"
        Me.MaxFPIII.ReadOnly = True
        Me.MaxFPIII.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MaxFPIII.Width = 56
        '
        'MaxQtyOnCheck
        '
        Me.MaxQtyOnCheck.DataPropertyName = "MaxQtyOnCheck"
        Me.MaxQtyOnCheck.HeaderText = "Max Check Qty"
        Me.MaxQtyOnCheck.Name = "MaxQtyOnCheck"
        Me.MaxQtyOnCheck.ReadOnly = True
        Me.MaxQtyOnCheck.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MaxQtyOnCheck.Width = 70
        '
        'MinQty
        '
        Me.MinQty.DataPropertyName = "MinQty"
        Me.MinQty.HeaderText = "Min Qty"
        Me.MinQty.Name = "MinQty"
        Me.MinQty.ReadOnly = True
        Me.MinQty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MinQty.Width = 56
        '
        'InitialQty
        '
        Me.InitialQty.DataPropertyName = "InitialQty"
        Me.InitialQty.HeaderText = "Initial Qty"
        Me.InitialQty.Name = "InitialQty"
        Me.InitialQty.ReadOnly = True
        Me.InitialQty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.InitialQty.Width = 56
        '
        'IncrementQty
        '
        Me.IncrementQty.DataPropertyName = "IncrementQty"
        Me.IncrementQty.HeaderText = "Increment Qty"
        Me.IncrementQty.Name = "IncrementQty"
        Me.IncrementQty.ReadOnly = True
        Me.IncrementQty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IncrementQty.Width = 60
        '
        'RetailPkgQty
        '
        Me.RetailPkgQty.DataPropertyName = "RetailPkgQty"
        Me.RetailPkgQty.HeaderText = "Retail Pkg Qty"
        Me.RetailPkgQty.Name = "RetailPkgQty"
        Me.RetailPkgQty.ReadOnly = True
        Me.RetailPkgQty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RetailPkgQty.Width = 56
        '
        'Distribution
        '
        Me.Distribution.DataPropertyName = "Distribution"
        Me.Distribution.HeaderText = "Distribution"
        Me.Distribution.Name = "Distribution"
        Me.Distribution.ReadOnly = True
        Me.Distribution.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Distribution.Width = 84
        '
        'IsActive
        '
        Me.IsActive.DataPropertyName = "IsActive"
        Me.IsActive.HeaderText = "Is Active"
        Me.IsActive.Name = "IsActive"
        Me.IsActive.ReadOnly = True
        Me.IsActive.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IsActive.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.IsActive.Width = 50
        '
        'frmFoodPrescriptionLimitDetails
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 434)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.btnOK)
        Me.MinimumSize = New System.Drawing.Size(788, 472)
        Me.Name = "frmFoodPrescriptionLimitDetails"
        Me.Text = "Food Prescription Item Limit Details"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblFoodDescription As System.Windows.Forms.Label
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblLimits As System.Windows.Forms.Label
    Friend WithEvents lblLimitOrigin As System.Windows.Forms.Label
    Friend WithEvents Desc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxRX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxFPIII As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxQtyOnCheck As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MinQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InitialQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IncrementQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RetailPkgQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Distribution As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsActive As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
