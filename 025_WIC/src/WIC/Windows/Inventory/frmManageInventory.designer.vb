Namespace WIC.Windows.Inventory
Partial Class frmManageInventory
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
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents cboProduct As System.Windows.Forms.ComboBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents dgBFInventoryListItems As WIC.Windows.Common.DataGrid
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnConsign As System.Windows.Forms.Button
    Friend WithEvents btnReturntoManufacturer As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblProduct = New System.Windows.Forms.Label
        Me.lblID = New System.Windows.Forms.Label
        Me.cboProduct = New System.Windows.Forms.ComboBox
        Me.txtID = New System.Windows.Forms.TextBox
        Me.dgBFInventoryListItems = New WIC.Windows.Common.DataGrid
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnConsign = New System.Windows.Forms.Button
        Me.btnReturntoManufacturer = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.dgBFInventoryListItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblProduct
        '
        Me.lblProduct.Location = New System.Drawing.Point(12, 16)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(44, 16)
        Me.lblProduct.TabIndex = 11
        Me.lblProduct.Text = "Product"
        Me.lblProduct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblID
        '
        Me.lblID.Location = New System.Drawing.Point(12, 46)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(44, 16)
        Me.lblID.TabIndex = 12
        Me.lblID.Text = "ID"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboProduct
        '
        Me.cboProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProduct.Location = New System.Drawing.Point(60, 12)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(460, 21)
        Me.cboProduct.TabIndex = 0
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(60, 44)
        Me.txtID.MaxLength = 20
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(256, 20)
        Me.txtID.TabIndex = 1
        Me.txtID.Text = ""
        '
        'dgBFInventoryListItems
        '
        Me.dgBFInventoryListItems.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgBFInventoryListItems.CaptionVisible = False
        Me.dgBFInventoryListItems.DataMember = ""
        Me.dgBFInventoryListItems.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgBFInventoryListItems.Location = New System.Drawing.Point(11, 76)
        Me.dgBFInventoryListItems.Mode = WIC.Windows.Common.SelectionMode.ReadOnly
        Me.dgBFInventoryListItems.Name = "dgBFInventoryListItems"
        Me.dgBFInventoryListItems.ReadOnly = True
        Me.dgBFInventoryListItems.RowHeadersVisible = False
        Me.dgBFInventoryListItems.Size = New System.Drawing.Size(601, 212)
        Me.dgBFInventoryListItems.TabIndex = 4
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(532, 12)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "&Search"
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClear.Location = New System.Drawing.Point(532, 44)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.TabIndex = 3
        Me.btnClear.Text = "&Clear"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(12, 297)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(56, 23)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "&Add"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(80, 297)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(56, 23)
        Me.btnEdit.TabIndex = 6
        Me.btnEdit.Text = "&Edit"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(148, 297)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(56, 23)
        Me.btnDelete.TabIndex = 7
        Me.btnDelete.Text = "&Delete"
        '
        'btnConsign
        '
        Me.btnConsign.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConsign.Location = New System.Drawing.Point(216, 297)
        Me.btnConsign.Name = "btnConsign"
        Me.btnConsign.Size = New System.Drawing.Size(56, 23)
        Me.btnConsign.TabIndex = 8
        Me.btnConsign.Text = "Consi&gn"
        '
        'btnReturntoManufacturer
        '
        Me.btnReturntoManufacturer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReturntoManufacturer.Location = New System.Drawing.Point(284, 297)
        Me.btnReturntoManufacturer.Name = "btnReturntoManufacturer"
        Me.btnReturntoManufacturer.Size = New System.Drawing.Size(136, 23)
        Me.btnReturntoManufacturer.TabIndex = 9
        Me.btnReturntoManufacturer.Text = "Return to &Manufacturer"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(540, 297)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 23)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Close"
        '
        'frmManageInventory
        '
        Me.AcceptButton = Me.btnSearch
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(622, 328)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnReturntoManufacturer)
        Me.Controls.Add(Me.btnConsign)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.dgBFInventoryListItems)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.cboProduct)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.lblProduct)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "SO\Manage_Inventory_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManageInventory"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Inventory"
        CType(Me.dgBFInventoryListItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
End Namespace
