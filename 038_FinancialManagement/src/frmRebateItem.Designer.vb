<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRebateItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblProductValue As System.Windows.Forms.Label
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents lblUOMValue As System.Windows.Forms.Label
    Friend WithEvents lblUnitOfMeasure As System.Windows.Forms.Label
    Friend WithEvents lblCommodityValue As System.Windows.Forms.Label
    Friend WithEvents lblCommodity As System.Windows.Forms.Label
    Friend WithEvents lblRebatePerUnitAmount As System.Windows.Forms.Label
    Friend WithEvents grpWICFoodDistributionPerProduct As System.Windows.Forms.GroupBox
    Friend WithEvents lstFoodDistributionItemInventory As System.Windows.Forms.ListBox
    Friend WithEvents lstRelatedtoSelectedRebateProduct As System.Windows.Forms.ListBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lblFoodDistributionItemInventory As System.Windows.Forms.Label
    Friend WithEvents lblItemsRelatedToSelectedRebateProduct As System.Windows.Forms.Label
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents umeRebatePerUnitAmount As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents HelpProvider1 As HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRebateItem))
        Me.lblProductValue = New System.Windows.Forms.Label
        Me.lblProduct = New System.Windows.Forms.Label
        Me.lblUOMValue = New System.Windows.Forms.Label
        Me.lblUnitOfMeasure = New System.Windows.Forms.Label
        Me.lblCommodityValue = New System.Windows.Forms.Label
        Me.lblCommodity = New System.Windows.Forms.Label
        Me.lblRebatePerUnitAmount = New System.Windows.Forms.Label
        Me.grpWICFoodDistributionPerProduct = New System.Windows.Forms.GroupBox
        Me.btnRemove = New System.Windows.Forms.Button
        Me.lblItemsRelatedToSelectedRebateProduct = New System.Windows.Forms.Label
        Me.lblFoodDistributionItemInventory = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lstRelatedtoSelectedRebateProduct = New System.Windows.Forms.ListBox
        Me.lstFoodDistributionItemInventory = New System.Windows.Forms.ListBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.umeRebatePerUnitAmount = New WIC.Windows.Common.UltraMaskedEditControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpWICFoodDistributionPerProduct.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblProductValue
        '
        Me.lblProductValue.AutoSize = True
        Me.lblProductValue.BackColor = System.Drawing.SystemColors.Control
        Me.lblProductValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblProductValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblProductValue.Location = New System.Drawing.Point(104, 8)
        Me.lblProductValue.Name = "lblProductValue"
        Me.lblProductValue.Size = New System.Drawing.Size(0, 16)
        Me.lblProductValue.TabIndex = 4
        '
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblProduct.Location = New System.Drawing.Point(49, 8)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(46, 16)
        Me.lblProduct.TabIndex = 3
        Me.lblProduct.Text = "Product:"
        '
        'lblUOMValue
        '
        Me.lblUOMValue.AutoSize = True
        Me.lblUOMValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblUOMValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblUOMValue.Location = New System.Drawing.Point(104, 32)
        Me.lblUOMValue.Name = "lblUOMValue"
        Me.lblUOMValue.Size = New System.Drawing.Size(0, 16)
        Me.lblUOMValue.TabIndex = 6
        '
        'lblUnitOfMeasure
        '
        Me.lblUnitOfMeasure.AutoSize = True
        Me.lblUnitOfMeasure.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblUnitOfMeasure.Location = New System.Drawing.Point(11, 32)
        Me.lblUnitOfMeasure.Name = "lblUnitOfMeasure"
        Me.lblUnitOfMeasure.Size = New System.Drawing.Size(87, 16)
        Me.lblUnitOfMeasure.TabIndex = 5
        Me.lblUnitOfMeasure.Text = "Unit of Measure:"
        '
        'lblCommodityValue
        '
        Me.lblCommodityValue.AutoSize = True
        Me.lblCommodityValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCommodityValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCommodityValue.Location = New System.Drawing.Point(104, 56)
        Me.lblCommodityValue.Name = "lblCommodityValue"
        Me.lblCommodityValue.Size = New System.Drawing.Size(0, 16)
        Me.lblCommodityValue.TabIndex = 8
        '
        'lblCommodity
        '
        Me.lblCommodity.AutoSize = True
        Me.lblCommodity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCommodity.Location = New System.Drawing.Point(35, 56)
        Me.lblCommodity.Name = "lblCommodity"
        Me.lblCommodity.Size = New System.Drawing.Size(65, 16)
        Me.lblCommodity.TabIndex = 7
        Me.lblCommodity.Text = "Commodity:"
        '
        'lblRebatePerUnitAmount
        '
        Me.lblRebatePerUnitAmount.AutoSize = True
        Me.lblRebatePerUnitAmount.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRebatePerUnitAmount.Location = New System.Drawing.Point(340, 56)
        Me.lblRebatePerUnitAmount.Name = "lblRebatePerUnitAmount"
        Me.lblRebatePerUnitAmount.Size = New System.Drawing.Size(127, 16)
        Me.lblRebatePerUnitAmount.TabIndex = 9
        Me.lblRebatePerUnitAmount.Text = "Rebate Per Unit Amount"
        '
        'grpWICFoodDistributionPerProduct
        '
        Me.grpWICFoodDistributionPerProduct.Controls.Add(Me.btnRemove)
        Me.grpWICFoodDistributionPerProduct.Controls.Add(Me.lblItemsRelatedToSelectedRebateProduct)
        Me.grpWICFoodDistributionPerProduct.Controls.Add(Me.lblFoodDistributionItemInventory)
        Me.grpWICFoodDistributionPerProduct.Controls.Add(Me.btnAdd)
        Me.grpWICFoodDistributionPerProduct.Controls.Add(Me.lstRelatedtoSelectedRebateProduct)
        Me.grpWICFoodDistributionPerProduct.Controls.Add(Me.lstFoodDistributionItemInventory)
        Me.grpWICFoodDistributionPerProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpWICFoodDistributionPerProduct.Location = New System.Drawing.Point(8, 80)
        Me.grpWICFoodDistributionPerProduct.Name = "grpWICFoodDistributionPerProduct"
        Me.grpWICFoodDistributionPerProduct.Size = New System.Drawing.Size(728, 352)
        Me.grpWICFoodDistributionPerProduct.TabIndex = 1
        Me.grpWICFoodDistributionPerProduct.TabStop = False
        Me.grpWICFoodDistributionPerProduct.Text = "WIC Food Distribution Items Related to Each Product Rebate"
        '
        'btnRemove
        '
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRemove.Location = New System.Drawing.Point(349, 195)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(32, 23)
        Me.btnRemove.TabIndex = 3
        Me.btnRemove.Text = "<"
        '
        'lblItemsRelatedToSelectedRebateProduct
        '
        Me.lblItemsRelatedToSelectedRebateProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblItemsRelatedToSelectedRebateProduct.Location = New System.Drawing.Point(392, 24)
        Me.lblItemsRelatedToSelectedRebateProduct.Name = "lblItemsRelatedToSelectedRebateProduct"
        Me.lblItemsRelatedToSelectedRebateProduct.Size = New System.Drawing.Size(224, 16)
        Me.lblItemsRelatedToSelectedRebateProduct.TabIndex = 4
        Me.lblItemsRelatedToSelectedRebateProduct.Text = "Items Related to Selected Rebate Product"
        '
        'lblFoodDistributionItemInventory
        '
        Me.lblFoodDistributionItemInventory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFoodDistributionItemInventory.Location = New System.Drawing.Point(16, 24)
        Me.lblFoodDistributionItemInventory.Name = "lblFoodDistributionItemInventory"
        Me.lblFoodDistributionItemInventory.Size = New System.Drawing.Size(208, 16)
        Me.lblFoodDistributionItemInventory.TabIndex = 3
        Me.lblFoodDistributionItemInventory.Text = "Food Distribution Item Inventory"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(349, 147)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(32, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = ">"
        '
        'lstRelatedtoSelectedRebateProduct
        '
        Me.lstRelatedtoSelectedRebateProduct.Location = New System.Drawing.Point(392, 48)
        Me.lstRelatedtoSelectedRebateProduct.Name = "lstRelatedtoSelectedRebateProduct"
        Me.lstRelatedtoSelectedRebateProduct.Size = New System.Drawing.Size(320, 290)
        Me.lstRelatedtoSelectedRebateProduct.TabIndex = 4
        Me.lstRelatedtoSelectedRebateProduct.Tag = "Items Related to Selected Rebate Product"
        '
        'lstFoodDistributionItemInventory
        '
        Me.lstFoodDistributionItemInventory.Location = New System.Drawing.Point(16, 48)
        Me.lstFoodDistributionItemInventory.Name = "lstFoodDistributionItemInventory"
        Me.lstFoodDistributionItemInventory.Size = New System.Drawing.Size(320, 290)
        Me.lstFoodDistributionItemInventory.TabIndex = 1
        Me.lstFoodDistributionItemInventory.Tag = "Food Distribution Item Inventory"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(661, 440)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(577, 440)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'umeRebatePerUnitAmount
        '
        Me.umeRebatePerUnitAmount.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Currency
        Me.umeRebatePerUnitAmount.InputMask = "$nnnn.nnnnn"
        Me.umeRebatePerUnitAmount.Location = New System.Drawing.Point(464, 54)
        Me.umeRebatePerUnitAmount.Name = "umeRebatePerUnitAmount"
        Me.umeRebatePerUnitAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeRebatePerUnitAmount.Size = New System.Drawing.Size(72, 20)
        Me.umeRebatePerUnitAmount.Tag = "Rebate Per Unit Amount"
        Me.umeRebatePerUnitAmount.TabIndex = 0
        '
        'frmRebateItem
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(742, 468)
        Me.Controls.Add(Me.umeRebatePerUnitAmount)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpWICFoodDistributionPerProduct)
        Me.Controls.Add(Me.lblRebatePerUnitAmount)
        Me.Controls.Add(Me.lblCommodity)
        Me.Controls.Add(Me.lblUnitOfMeasure)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.lblCommodityValue)
        Me.Controls.Add(Me.lblUOMValue)
        Me.Controls.Add(Me.lblProductValue)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Rebate_Item_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRebateItem"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rebate Item"
        Me.grpWICFoodDistributionPerProduct.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
