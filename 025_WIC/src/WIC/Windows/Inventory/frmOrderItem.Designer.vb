Namespace WIC.Windows.Inventory
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrderItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents umeQuantity As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents cboPackaging As System.Windows.Forms.ComboBox
    Friend WithEvents lblPackaging As System.Windows.Forms.Label
    Friend WithEvents lblQuantity As System.Windows.Forms.Label
    Friend WithEvents lbProduct As System.Windows.Forms.Label
    Friend WithEvents lblTotalPrice As System.Windows.Forms.Label
    Friend WithEvents lblTotalPriceValue As System.Windows.Forms.Label
    Friend WithEvents chkFoodFunds As System.Windows.Forms.CheckBox
    Friend WithEvents btnPackaging As System.Windows.Forms.Button
    Friend WithEvents btnProduct As System.Windows.Forms.Button
    Friend WithEvents cboProducts As System.Windows.Forms.ComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnPackaging = New System.Windows.Forms.Button
        Me.btnProduct = New System.Windows.Forms.Button
        Me.cboProducts = New System.Windows.Forms.ComboBox
        Me.cboPackaging = New System.Windows.Forms.ComboBox
        Me.lblPackaging = New System.Windows.Forms.Label
        Me.lblQuantity = New System.Windows.Forms.Label
        Me.lbProduct = New System.Windows.Forms.Label
        Me.umeQuantity = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblTotalPrice = New System.Windows.Forms.Label
        Me.lblTotalPriceValue = New System.Windows.Forms.Label
        Me.chkFoodFunds = New System.Windows.Forms.CheckBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(316, 160)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(400, 160)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        '
        'btnPackaging
        '
        Me.btnPackaging.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPackaging.Location = New System.Drawing.Point(244, 44)
        Me.btnPackaging.Name = "btnPackaging"
        Me.btnPackaging.Size = New System.Drawing.Size(24, 23)
        Me.btnPackaging.TabIndex = 5
        Me.btnPackaging.Text = "..."
        '
        'btnProduct
        '
        Me.btnProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnProduct.Location = New System.Drawing.Point(456, 10)
        Me.btnProduct.Name = "btnProduct"
        Me.btnProduct.Size = New System.Drawing.Size(24, 23)
        Me.btnProduct.TabIndex = 2
        Me.btnProduct.Text = "..."
        '
        'cboProducts
        '
        Me.cboProducts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProducts.Location = New System.Drawing.Point(72, 12)
        Me.cboProducts.Name = "cboProducts"
        Me.cboProducts.Size = New System.Drawing.Size(376, 21)
        Me.cboProducts.TabIndex = 1
        Me.cboProducts.Tag = "Products"
        '
        'cboPackaging
        '
        Me.cboPackaging.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPackaging.Location = New System.Drawing.Point(72, 44)
        Me.cboPackaging.Name = "cboPackaging"
        Me.cboPackaging.Size = New System.Drawing.Size(164, 21)
        Me.cboPackaging.TabIndex = 4
        Me.cboPackaging.Tag = "Packaging"
        '
        'lblPackaging
        '
        Me.lblPackaging.AutoSize = True
        Me.lblPackaging.Location = New System.Drawing.Point(8, 48)
        Me.lblPackaging.Name = "lblPackaging"
        Me.lblPackaging.Size = New System.Drawing.Size(57, 16)
        Me.lblPackaging.TabIndex = 3
        Me.lblPackaging.Text = "Packaging"
        Me.lblPackaging.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblQuantity
        '
        Me.lblQuantity.AutoSize = True
        Me.lblQuantity.Location = New System.Drawing.Point(20, 80)
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Size = New System.Drawing.Size(46, 16)
        Me.lblQuantity.TabIndex = 6
        Me.lblQuantity.Text = "Quantity"
        Me.lblQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbProduct
        '
        Me.lbProduct.AutoSize = True
        Me.lbProduct.Location = New System.Drawing.Point(24, 16)
        Me.lbProduct.Name = "lbProduct"
        Me.lbProduct.Size = New System.Drawing.Size(43, 16)
        Me.lbProduct.TabIndex = 0
        Me.lbProduct.Text = "Product"
        Me.lbProduct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeQuantity
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.umeQuantity.Appearance = Appearance1
        Me.umeQuantity.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeQuantity.InputMask = "nn,nnn"
        Me.umeQuantity.Location = New System.Drawing.Point(72, 76)
        Me.umeQuantity.MaxValue = 99999
        Me.umeQuantity.MinValue = 0
        Me.umeQuantity.Name = "umeQuantity"
        Me.umeQuantity.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeQuantity.Size = New System.Drawing.Size(76, 20)
        Me.umeQuantity.TabIndex = 7
        Me.umeQuantity.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeQuantity.Tag = "Quantity"
        '
        'lblTotalPrice
        '
        Me.lblTotalPrice.AutoSize = True
        Me.lblTotalPrice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalPrice.Location = New System.Drawing.Point(8, 108)
        Me.lblTotalPrice.Name = "lblTotalPrice"
        Me.lblTotalPrice.Size = New System.Drawing.Size(58, 16)
        Me.lblTotalPrice.TabIndex = 8
        Me.lblTotalPrice.Text = "Total Price"
        Me.lblTotalPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalPriceValue
        '
        Me.lblTotalPriceValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTotalPriceValue.Location = New System.Drawing.Point(72, 108)
        Me.lblTotalPriceValue.Name = "lblTotalPriceValue"
        Me.lblTotalPriceValue.Size = New System.Drawing.Size(132, 16)
        Me.lblTotalPriceValue.TabIndex = 9
        Me.lblTotalPriceValue.Tag = "Total Price"
        Me.lblTotalPriceValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkFoodFunds
        '
        Me.chkFoodFunds.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkFoodFunds.Location = New System.Drawing.Point(72, 132)
        Me.chkFoodFunds.Name = "chkFoodFunds"
        Me.chkFoodFunds.Size = New System.Drawing.Size(188, 24)
        Me.chkFoodFunds.TabIndex = 10
        Me.chkFoodFunds.Tag = "FoodFunds"
        Me.chkFoodFunds.Text = "To be purchased with food funds"
        '
        'frmOrderItem
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(490, 192)
        Me.Controls.Add(Me.chkFoodFunds)
        Me.Controls.Add(Me.lblTotalPrice)
        Me.Controls.Add(Me.lblPackaging)
        Me.Controls.Add(Me.lblQuantity)
        Me.Controls.Add(Me.lbProduct)
        Me.Controls.Add(Me.lblTotalPriceValue)
        Me.Controls.Add(Me.umeQuantity)
        Me.Controls.Add(Me.btnPackaging)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnProduct)
        Me.Controls.Add(Me.cboProducts)
        Me.Controls.Add(Me.cboPackaging)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "SO\Order_Item_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOrderItem"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Title
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
End Namespace
