Partial Class frmRebateSupplierAccountDialog

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents lblRebateSupplierValue As System.Windows.Forms.Label
    Friend WithEvents lblRebateSupplier As System.Windows.Forms.Label
    Friend WithEvents grpRebateSupplierAccount As System.Windows.Forms.GroupBox
    Friend WithEvents dgAccountTransaction As WIC.Windows.Common.DataGrid
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnReprintInvoice As System.Windows.Forms.Button
    Friend WithEvents btnGenerateInvoice As System.Windows.Forms.Button
    Friend WithEvents btnShowInvoiceItems As System.Windows.Forms.Button
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRebateSupplierAccountDialog))
        Me.lblRebateSupplierValue = New System.Windows.Forms.Label
        Me.lblRebateSupplier = New System.Windows.Forms.Label
        Me.grpRebateSupplierAccount = New System.Windows.Forms.GroupBox
        Me.dgAccountTransaction = New WIC.Windows.Common.DataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnReprintInvoice = New System.Windows.Forms.Button
        Me.btnGenerateInvoice = New System.Windows.Forms.Button
        Me.btnShowInvoiceItems = New System.Windows.Forms.Button
        Me.btnDetails = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpRebateSupplierAccount.SuspendLayout()
        CType(Me.dgAccountTransaction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRebateSupplierValue
        '
        Me.lblRebateSupplierValue.AutoSize = True
        Me.lblRebateSupplierValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRebateSupplierValue.ForeColor = System.Drawing.Color.Navy
        Me.lblRebateSupplierValue.Location = New System.Drawing.Point(100, 9)
        Me.lblRebateSupplierValue.Name = "lblRebateSupplierValue"
        Me.lblRebateSupplierValue.Size = New System.Drawing.Size(0, 16)
        Me.lblRebateSupplierValue.TabIndex = 13
        Me.lblRebateSupplierValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRebateSupplier
        '
        Me.lblRebateSupplier.AutoSize = True
        Me.lblRebateSupplier.Location = New System.Drawing.Point(8, 8)
        Me.lblRebateSupplier.Name = "lblRebateSupplier"
        Me.lblRebateSupplier.Size = New System.Drawing.Size(89, 16)
        Me.lblRebateSupplier.TabIndex = 12
        Me.lblRebateSupplier.Text = "Rebate Supplier:"
        Me.lblRebateSupplier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpRebateSupplierAccount
        '
        Me.grpRebateSupplierAccount.Controls.Add(Me.dgAccountTransaction)
        Me.grpRebateSupplierAccount.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpRebateSupplierAccount.Location = New System.Drawing.Point(8, 32)
        Me.grpRebateSupplierAccount.Name = "grpRebateSupplierAccount"
        Me.grpRebateSupplierAccount.Size = New System.Drawing.Size(728, 448)
        Me.grpRebateSupplierAccount.TabIndex = 0
        Me.grpRebateSupplierAccount.TabStop = False
        Me.grpRebateSupplierAccount.Text = "Account Transaction"
        '
        'dgAccountTransaction
        '
        Me.dgAccountTransaction.CaptionVisible = False
        Me.dgAccountTransaction.DataMember = ""
        Me.dgAccountTransaction.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgAccountTransaction.Location = New System.Drawing.Point(8, 24)
        Me.dgAccountTransaction.Mode = WIC.Windows.Common.SelectionMode.ExtendedMultiSelect
        Me.dgAccountTransaction.Name = "dgAccountTransaction"
        Me.dgAccountTransaction.ReadOnly = True
        Me.dgAccountTransaction.Size = New System.Drawing.Size(712, 416)
        Me.dgAccountTransaction.TabIndex = 0
        Me.dgAccountTransaction.Tag = "Account Transaction"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(661, 496)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        '
        'btnReprintInvoice
        '
        Me.btnReprintInvoice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReprintInvoice.Location = New System.Drawing.Point(559, 496)
        Me.btnReprintInvoice.Name = "btnReprintInvoice"
        Me.btnReprintInvoice.Size = New System.Drawing.Size(96, 23)
        Me.btnReprintInvoice.TabIndex = 7
        Me.btnReprintInvoice.Text = "&Reprint Invoice..."
        '
        'btnGenerateInvoice
        '
        Me.btnGenerateInvoice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGenerateInvoice.Location = New System.Drawing.Point(449, 496)
        Me.btnGenerateInvoice.Name = "btnGenerateInvoice"
        Me.btnGenerateInvoice.Size = New System.Drawing.Size(104, 23)
        Me.btnGenerateInvoice.TabIndex = 6
        Me.btnGenerateInvoice.Text = "&Generate Invoice..."
        '
        'btnShowInvoiceItems
        '
        Me.btnShowInvoiceItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShowInvoiceItems.Location = New System.Drawing.Point(331, 496)
        Me.btnShowInvoiceItems.Name = "btnShowInvoiceItems"
        Me.btnShowInvoiceItems.Size = New System.Drawing.Size(112, 23)
        Me.btnShowInvoiceItems.TabIndex = 5
        Me.btnShowInvoiceItems.Text = "Show Invoice &Items"
        '
        'btnDetails
        '
        Me.btnDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDetails.Location = New System.Drawing.Point(249, 496)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.TabIndex = 4
        Me.btnDetails.Text = "De&tails"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(169, 496)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "&Delete"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(87, 496)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(7, 496)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add"
        '
        'frmRebateSupplierAccountDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(742, 525)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnDetails)
        Me.Controls.Add(Me.btnShowInvoiceItems)
        Me.Controls.Add(Me.btnGenerateInvoice)
        Me.Controls.Add(Me.btnReprintInvoice)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpRebateSupplierAccount)
        Me.Controls.Add(Me.lblRebateSupplierValue)
        Me.Controls.Add(Me.lblRebateSupplier)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Rebate_Supplier_Account_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRebateSupplierAccountDialog"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rebate Supplier Account"
        Me.grpRebateSupplierAccount.ResumeLayout(False)
        CType(Me.dgAccountTransaction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
