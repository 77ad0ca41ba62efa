Namespace WIC.Windows.Inventory

Partial Class frmInventory
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

#Region "Windows Controls and Components"

    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents btnAddProduct As System.Windows.Forms.Button
    Friend WithEvents lblReorderPoint As System.Windows.Forms.Label
    Friend WithEvents chkManageInventoryQuantity As System.Windows.Forms.CheckBox
    Friend WithEvents lblInventoryCapacity As System.Windows.Forms.Label
    Friend WithEvents lblQuantity As System.Windows.Forms.Label
    Friend WithEvents chkIsTrackable As System.Windows.Forms.CheckBox
    Friend WithEvents cboProduct As System.Windows.Forms.ComboBox
    Friend WithEvents txtQuantity As System.Windows.Forms.TextBox
    Friend WithEvents txtInventoryCapacity As System.Windows.Forms.TextBox
    Friend WithEvents txtReorderPoint As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblProduct = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblInventoryCapacity = New System.Windows.Forms.Label()
        Me.lblReorderPoint = New System.Windows.Forms.Label()
        Me.chkManageInventoryQuantity = New System.Windows.Forms.CheckBox()
        Me.txtReorderPoint = New System.Windows.Forms.TextBox()
        Me.txtInventoryCapacity = New System.Windows.Forms.TextBox()
        Me.lblQuantity = New System.Windows.Forms.Label()
        Me.chkIsTrackable = New System.Windows.Forms.CheckBox()
        Me.cboProduct = New System.Windows.Forms.ComboBox()
        Me.btnAddProduct = New System.Windows.Forms.Button()
        Me.txtQuantity = New System.Windows.Forms.TextBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(388, 176)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(472, 176)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'lblProduct
        '
        Me.lblProduct.Location = New System.Drawing.Point(8, 20)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(44, 16)
        Me.lblProduct.TabIndex = 2
        Me.lblProduct.Text = "Product"
        Me.lblProduct.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblInventoryCapacity)
        Me.GroupBox1.Controls.Add(Me.lblReorderPoint)
        Me.GroupBox1.Controls.Add(Me.chkManageInventoryQuantity)
        Me.GroupBox1.Controls.Add(Me.txtReorderPoint)
        Me.GroupBox1.Controls.Add(Me.txtInventoryCapacity)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(532, 72)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'lblInventoryCapacity
        '
        Me.lblInventoryCapacity.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblInventoryCapacity.Location = New System.Drawing.Point(296, 36)
        Me.lblInventoryCapacity.Name = "lblInventoryCapacity"
        Me.lblInventoryCapacity.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblInventoryCapacity.Size = New System.Drawing.Size(104, 16)
        Me.lblInventoryCapacity.TabIndex = 3
        Me.lblInventoryCapacity.Text = "Inventory Capacity"
        '
        'lblReorderPoint
        '
        Me.lblReorderPoint.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblReorderPoint.Location = New System.Drawing.Point(16, 36)
        Me.lblReorderPoint.Name = "lblReorderPoint"
        Me.lblReorderPoint.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblReorderPoint.Size = New System.Drawing.Size(76, 16)
        Me.lblReorderPoint.TabIndex = 4
        Me.lblReorderPoint.Text = "Reorder Point"
        '
        'chkManageInventoryQuantity
        '
        Me.chkManageInventoryQuantity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkManageInventoryQuantity.Location = New System.Drawing.Point(8, -8)
        Me.chkManageInventoryQuantity.Name = "chkManageInventoryQuantity"
        Me.chkManageInventoryQuantity.Size = New System.Drawing.Size(152, 32)
        Me.chkManageInventoryQuantity.TabIndex = 2
        Me.chkManageInventoryQuantity.Text = "Manage Inventory Quantity"
        '
        'txtReorderPoint
        '
        Me.txtReorderPoint.Location = New System.Drawing.Point(96, 32)
        Me.txtReorderPoint.MaxLength = 9
        Me.txtReorderPoint.Name = "txtReorderPoint"
        Me.txtReorderPoint.Size = New System.Drawing.Size(96, 20)
        Me.txtReorderPoint.TabIndex = 3
        Me.txtReorderPoint.Tag = "txtReorderPoint"
        Me.txtReorderPoint.Text = ""
        Me.txtReorderPoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtInventoryCapacity
        '
        Me.txtInventoryCapacity.Location = New System.Drawing.Point(404, 32)
        Me.txtInventoryCapacity.MaxLength = 9
        Me.txtInventoryCapacity.Name = "txtInventoryCapacity"
        Me.txtInventoryCapacity.Size = New System.Drawing.Size(96, 20)
        Me.txtInventoryCapacity.TabIndex = 3
        Me.txtInventoryCapacity.Tag = "txtInventoryCapacity"
        Me.txtInventoryCapacity.Text = ""
        Me.txtInventoryCapacity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblQuantity
        '
        Me.lblQuantity.Location = New System.Drawing.Point(20, 140)
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Size = New System.Drawing.Size(48, 16)
        Me.lblQuantity.TabIndex = 4
        Me.lblQuantity.Text = "Quantity"
        Me.lblQuantity.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'chkIsTrackable
        '
        Me.chkIsTrackable.Location = New System.Drawing.Point(408, 136)
        Me.chkIsTrackable.Name = "chkIsTrackable"
        Me.chkIsTrackable.Size = New System.Drawing.Size(128, 24)
        Me.chkIsTrackable.TabIndex = 5
        Me.chkIsTrackable.Text = "Is a Trackable Asset"
        '
        'cboProduct
        '
        Me.cboProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProduct.Location = New System.Drawing.Point(56, 16)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(460, 21)
        Me.cboProduct.TabIndex = 0
        Me.cboProduct.Tag = "cboProduct"
        '
        'btnAddProduct
        '
        Me.btnAddProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddProduct.Location = New System.Drawing.Point(520, 16)
        Me.btnAddProduct.Name = "btnAddProduct"
        Me.btnAddProduct.Size = New System.Drawing.Size(24, 21)
        Me.btnAddProduct.TabIndex = 1
        Me.btnAddProduct.Text = "..."
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(72, 136)
        Me.txtQuantity.MaxLength = 9
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(96, 20)
        Me.txtQuantity.TabIndex = 4
        Me.txtQuantity.Tag = "txtQuantity"
        Me.txtQuantity.Text = ""
        Me.txtQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmInventory
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(554, 208)
        Me.Controls.Add(Me.txtQuantity)
        Me.Controls.Add(Me.btnAddProduct)
        Me.Controls.Add(Me.cboProduct)
        Me.Controls.Add(Me.chkIsTrackable)
        Me.Controls.Add(Me.lblQuantity)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "SO\Add_New_Inventory_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInventory"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add New Inventory"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

#End Region

End Class
End Namespace
