Partial Class frmInvoiceItemDetailDialog
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmInvoiceItemDetailDialog))
        Me.grpRebateSupplier = New System.Windows.Forms.GroupBox
        Me.lblAccountingPeriodValue = New System.Windows.Forms.Label
        Me.lblAccountingPeriod = New System.Windows.Forms.Label
        Me.lblInvoiceDateValues = New System.Windows.Forms.Label
        Me.lblInvoiceDate = New System.Windows.Forms.Label
        Me.lblAdjustmentToInvoiceIDValue = New System.Windows.Forms.Label
        Me.lblAdjustmentToInvoiceID = New System.Windows.Forms.Label
        Me.lblInvoiceIDValue = New System.Windows.Forms.Label
        Me.lblInvoiceID = New System.Windows.Forms.Label
        Me.lblRebateSupplierValue = New System.Windows.Forms.Label
        Me.lblRebateSupplier = New System.Windows.Forms.Label
        Me.grpGrid = New System.Windows.Forms.GroupBox
        Me.dgInvoiceItem = New WIC.Windows.Common.DataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpRebateSupplier.SuspendLayout()
        Me.grpGrid.SuspendLayout()
        CType(Me.dgInvoiceItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpRebateSupplier
        '
        Me.grpRebateSupplier.Controls.Add(Me.lblAccountingPeriodValue)
        Me.grpRebateSupplier.Controls.Add(Me.lblAccountingPeriod)
        Me.grpRebateSupplier.Controls.Add(Me.lblInvoiceDateValues)
        Me.grpRebateSupplier.Controls.Add(Me.lblInvoiceDate)
        Me.grpRebateSupplier.Controls.Add(Me.lblAdjustmentToInvoiceIDValue)
        Me.grpRebateSupplier.Controls.Add(Me.lblAdjustmentToInvoiceID)
        Me.grpRebateSupplier.Controls.Add(Me.lblInvoiceIDValue)
        Me.grpRebateSupplier.Controls.Add(Me.lblInvoiceID)
        Me.grpRebateSupplier.Controls.Add(Me.lblRebateSupplierValue)
        Me.grpRebateSupplier.Controls.Add(Me.lblRebateSupplier)
        Me.grpRebateSupplier.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpRebateSupplier.Location = New System.Drawing.Point(8, 12)
        Me.grpRebateSupplier.Name = "grpRebateSupplier"
        Me.grpRebateSupplier.Size = New System.Drawing.Size(728, 64)
        Me.grpRebateSupplier.TabIndex = 0
        Me.grpRebateSupplier.TabStop = False
        '
        'lblAccountingPeriodValue
        '
        Me.lblAccountingPeriodValue.AutoSize = True
        Me.lblAccountingPeriodValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccountingPeriodValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblAccountingPeriodValue.Location = New System.Drawing.Point(668, 43)
        Me.lblAccountingPeriodValue.Name = "lblAccountingPeriodValue"
        Me.lblAccountingPeriodValue.Size = New System.Drawing.Size(0, 16)
        Me.lblAccountingPeriodValue.TabIndex = 19
        '
        'lblAccountingPeriod
        '
        Me.lblAccountingPeriod.AutoSize = True
        Me.lblAccountingPeriod.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccountingPeriod.Location = New System.Drawing.Point(560, 43)
        Me.lblAccountingPeriod.Name = "lblAccountingPeriod"
        Me.lblAccountingPeriod.Size = New System.Drawing.Size(99, 16)
        Me.lblAccountingPeriod.TabIndex = 18
        Me.lblAccountingPeriod.Text = "Accounting Period:"
        Me.lblAccountingPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInvoiceDateValues
        '
        Me.lblInvoiceDateValues.AutoSize = True
        Me.lblInvoiceDateValues.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInvoiceDateValues.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblInvoiceDateValues.Location = New System.Drawing.Point(460, 43)
        Me.lblInvoiceDateValues.Name = "lblInvoiceDateValues"
        Me.lblInvoiceDateValues.Size = New System.Drawing.Size(0, 16)
        Me.lblInvoiceDateValues.TabIndex = 17
        '
        'lblInvoiceDate
        '
        Me.lblInvoiceDate.AutoSize = True
        Me.lblInvoiceDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInvoiceDate.Location = New System.Drawing.Point(388, 43)
        Me.lblInvoiceDate.Name = "lblInvoiceDate"
        Me.lblInvoiceDate.Size = New System.Drawing.Size(70, 16)
        Me.lblInvoiceDate.TabIndex = 16
        Me.lblInvoiceDate.Text = "Invoice Date:"
        Me.lblInvoiceDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdjustmentToInvoiceIDValue
        '
        Me.lblAdjustmentToInvoiceIDValue.AutoSize = True
        Me.lblAdjustmentToInvoiceIDValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAdjustmentToInvoiceIDValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblAdjustmentToInvoiceIDValue.Location = New System.Drawing.Point(324, 43)
        Me.lblAdjustmentToInvoiceIDValue.Name = "lblAdjustmentToInvoiceIDValue"
        Me.lblAdjustmentToInvoiceIDValue.Size = New System.Drawing.Size(0, 16)
        Me.lblAdjustmentToInvoiceIDValue.TabIndex = 15
        '
        'lblAdjustmentToInvoiceID
        '
        Me.lblAdjustmentToInvoiceID.AutoSize = True
        Me.lblAdjustmentToInvoiceID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAdjustmentToInvoiceID.Location = New System.Drawing.Point(188, 43)
        Me.lblAdjustmentToInvoiceID.Name = "lblAdjustmentToInvoiceID"
        Me.lblAdjustmentToInvoiceID.Size = New System.Drawing.Size(134, 16)
        Me.lblAdjustmentToInvoiceID.TabIndex = 14
        Me.lblAdjustmentToInvoiceID.Text = "Adjustment To Invoice ID:"
        Me.lblAdjustmentToInvoiceID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInvoiceIDValue
        '
        Me.lblInvoiceIDValue.AutoSize = True
        Me.lblInvoiceIDValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInvoiceIDValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblInvoiceIDValue.Location = New System.Drawing.Point(108, 43)
        Me.lblInvoiceIDValue.Name = "lblInvoiceIDValue"
        Me.lblInvoiceIDValue.Size = New System.Drawing.Size(0, 16)
        Me.lblInvoiceIDValue.TabIndex = 13
        '
        'lblInvoiceID
        '
        Me.lblInvoiceID.AutoSize = True
        Me.lblInvoiceID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInvoiceID.Location = New System.Drawing.Point(44, 43)
        Me.lblInvoiceID.Name = "lblInvoiceID"
        Me.lblInvoiceID.Size = New System.Drawing.Size(58, 16)
        Me.lblInvoiceID.TabIndex = 12
        Me.lblInvoiceID.Text = "Invoice ID:"
        Me.lblInvoiceID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRebateSupplierValue
        '
        Me.lblRebateSupplierValue.AutoSize = True
        Me.lblRebateSupplierValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRebateSupplierValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblRebateSupplierValue.Location = New System.Drawing.Point(108, 20)
        Me.lblRebateSupplierValue.Name = "lblRebateSupplierValue"
        Me.lblRebateSupplierValue.Size = New System.Drawing.Size(0, 16)
        Me.lblRebateSupplierValue.TabIndex = 11
        '
        'lblRebateSupplier
        '
        Me.lblRebateSupplier.AutoSize = True
        Me.lblRebateSupplier.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRebateSupplier.Location = New System.Drawing.Point(13, 20)
        Me.lblRebateSupplier.Name = "lblRebateSupplier"
        Me.lblRebateSupplier.Size = New System.Drawing.Size(89, 16)
        Me.lblRebateSupplier.TabIndex = 10
        Me.lblRebateSupplier.Text = "Rebate Supplier:"
        Me.lblRebateSupplier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpGrid
        '
        Me.grpGrid.Controls.Add(Me.dgInvoiceItem)
        Me.grpGrid.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpGrid.Location = New System.Drawing.Point(8, 80)
        Me.grpGrid.Name = "grpGrid"
        Me.grpGrid.Size = New System.Drawing.Size(728, 388)
        Me.grpGrid.TabIndex = 0
        Me.grpGrid.TabStop = False
        '
        'dgInvoiceItem
        '
        Me.dgInvoiceItem.CaptionVisible = False
        Me.dgInvoiceItem.DataMember = ""
        Me.dgInvoiceItem.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgInvoiceItem.Location = New System.Drawing.Point(8, 18)
        Me.dgInvoiceItem.Name = "dgInvoiceItem"
        Me.dgInvoiceItem.ReadOnly = True
        Me.dgInvoiceItem.Size = New System.Drawing.Size(712, 360)
        Me.dgInvoiceItem.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(660, 484)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'frmInvoiceItemDetailDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(742, 513)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpGrid)
        Me.Controls.Add(Me.grpRebateSupplier)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInvoiceItemDetailDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice Item Detail"
        Me.grpRebateSupplier.ResumeLayout(False)
        Me.grpGrid.ResumeLayout(False)
        CType(Me.dgInvoiceItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grpRebateSupplier As System.Windows.Forms.GroupBox
    Friend WithEvents lblAccountingPeriodValue As System.Windows.Forms.Label
    Friend WithEvents lblAccountingPeriod As System.Windows.Forms.Label
    Friend WithEvents lblInvoiceDate As System.Windows.Forms.Label
    Friend WithEvents lblAdjustmentToInvoiceIDValue As System.Windows.Forms.Label
    Friend WithEvents lblAdjustmentToInvoiceID As System.Windows.Forms.Label
    Friend WithEvents lblInvoiceIDValue As System.Windows.Forms.Label
    Friend WithEvents lblInvoiceID As System.Windows.Forms.Label
    Friend WithEvents lblRebateSupplierValue As System.Windows.Forms.Label
    Friend WithEvents lblRebateSupplier As System.Windows.Forms.Label
    Friend WithEvents grpGrid As System.Windows.Forms.GroupBox
    Friend WithEvents dgInvoiceItem As WIC.Windows.Common.DataGrid
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblInvoiceDateValues As System.Windows.Forms.Label

End Class
