Namespace WIC.Windows.Inventory
Partial Class frmConsignInventory
    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lblQuanity As System.Windows.Forms.Label
    Friend WithEvents cboLocation As System.Windows.Forms.ComboBox
    Friend WithEvents txtQuantity As System.Windows.Forms.TextBox
    Friend WithEvents lblProductData As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblProduct = New System.Windows.Forms.Label
        Me.lblLocation = New System.Windows.Forms.Label
        Me.lblQuanity = New System.Windows.Forms.Label
        Me.cboLocation = New System.Windows.Forms.ComboBox
        Me.txtQuantity = New System.Windows.Forms.TextBox
        Me.lblProductData = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(360, 88)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(448, 88)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'lblProduct
        '
        Me.lblProduct.Location = New System.Drawing.Point(16, 8)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(56, 16)
        Me.lblProduct.TabIndex = 2
        Me.lblProduct.Text = "Product"
        Me.lblProduct.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblLocation
        '
        Me.lblLocation.Location = New System.Drawing.Point(16, 33)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(56, 16)
        Me.lblLocation.TabIndex = 4
        Me.lblLocation.Text = "Location"
        Me.lblLocation.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblQuanity
        '
        Me.lblQuanity.Location = New System.Drawing.Point(16, 62)
        Me.lblQuanity.Name = "lblQuanity"
        Me.lblQuanity.Size = New System.Drawing.Size(56, 16)
        Me.lblQuanity.TabIndex = 5
        Me.lblQuanity.Text = "Quantity"
        Me.lblQuanity.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'cboLocation
        '
        Me.cboLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLocation.Location = New System.Drawing.Point(80, 33)
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Size = New System.Drawing.Size(408, 21)
        Me.cboLocation.TabIndex = 0
        Me.cboLocation.Tag = "cboLocation"
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(80, 62)
        Me.txtQuantity.MaxLength = 9
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.TabIndex = 1
        Me.txtQuantity.Tag = "txtQuantity"
        Me.txtQuantity.Text = ""
        Me.txtQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblProductData
        '
        Me.lblProductData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblProductData.Location = New System.Drawing.Point(80, 7)
        Me.lblProductData.Name = "lblProductData"
        Me.lblProductData.Size = New System.Drawing.Size(448, 21)
        Me.lblProductData.TabIndex = 8
        Me.lblProductData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmConsignInventory
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(536, 126)
        Me.Controls.Add(Me.lblProductData)
        Me.Controls.Add(Me.txtQuantity)
        Me.Controls.Add(Me.cboLocation)
        Me.Controls.Add(Me.lblQuanity)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        HaloColor = System.Drawing.Color.FromArgb((CType(255, Byte)), (CType(128, Byte)), (CType(0, Byte)))
        Me.HelpProvider1.SetHelpKeyword(Me, "SO\Consign_Inventory_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConsignInventory"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consign Inventory"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
