Partial Public Class frmProduct
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblProductID As System.Windows.Forms.Label
    Friend WithEvents lblCommodity As System.Windows.Forms.Label
    Friend WithEvents txtProductName As System.Windows.Forms.TextBox
    Friend WithEvents lblProductName As System.Windows.Forms.Label
    Friend WithEvents lblUnitOfMeasurement As System.Windows.Forms.Label
    Friend WithEvents txtUPC As System.Windows.Forms.TextBox
    Friend WithEvents lblUPC As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboCommodity As System.Windows.Forms.ComboBox
    Friend WithEvents cboUnitOfMeasurement As System.Windows.Forms.ComboBox
    Friend WithEvents txtProductId As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProduct))
        Me.lblProductID = New System.Windows.Forms.Label()
        Me.cboCommodity = New System.Windows.Forms.ComboBox()
        Me.lblCommodity = New System.Windows.Forms.Label()
        Me.txtProductName = New System.Windows.Forms.TextBox()
        Me.lblProductName = New System.Windows.Forms.Label()
        Me.cboUnitOfMeasurement = New System.Windows.Forms.ComboBox()
        Me.lblUnitOfMeasurement = New System.Windows.Forms.Label()
        Me.txtUPC = New System.Windows.Forms.TextBox()
        Me.lblUPC = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtProductId = New System.Windows.Forms.TextBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'lblProductID
        '
        Me.lblProductID.AutoSize = True
        Me.lblProductID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblProductID.Location = New System.Drawing.Point(56, 10)
        Me.lblProductID.Name = "lblProductID"
        Me.lblProductID.Size = New System.Drawing.Size(58, 16)
        Me.lblProductID.TabIndex = 5
        Me.lblProductID.Text = "Product ID"
        '
        'cboCommodity
        '
        Me.cboCommodity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCommodity.Location = New System.Drawing.Point(128, 40)
        Me.cboCommodity.Name = "cboCommodity"
        Me.cboCommodity.Size = New System.Drawing.Size(112, 21)
        Me.cboCommodity.TabIndex = 1
        Me.cboCommodity.Tag = "Commodity"
        '
        'lblCommodity
        '
        Me.lblCommodity.AutoSize = True
        Me.lblCommodity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCommodity.Location = New System.Drawing.Point(52, 40)
        Me.lblCommodity.Name = "lblCommodity"
        Me.lblCommodity.Size = New System.Drawing.Size(62, 16)
        Me.lblCommodity.TabIndex = 38
        Me.lblCommodity.Text = "Commodity"
        '
        'txtProductName
        '
        Me.txtProductName.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtProductName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProductName.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtProductName.Location = New System.Drawing.Point(128, 72)
        Me.txtProductName.Name = "txtProductName"
        Me.txtProductName.Size = New System.Drawing.Size(256, 20)
        Me.txtProductName.TabIndex = 2
        Me.txtProductName.Tag = "Product Name"
        Me.txtProductName.Text = ""
        '
        'lblProductName
        '
        Me.lblProductName.AutoSize = True
        Me.lblProductName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblProductName.Location = New System.Drawing.Point(38, 72)
        Me.lblProductName.Name = "lblProductName"
        Me.lblProductName.Size = New System.Drawing.Size(76, 16)
        Me.lblProductName.TabIndex = 39
        Me.lblProductName.Text = "Product Name"
        '
        'cboUnitOfMeasurement
        '
        Me.cboUnitOfMeasurement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnitOfMeasurement.Location = New System.Drawing.Point(128, 103)
        Me.cboUnitOfMeasurement.Name = "cboUnitOfMeasurement"
        Me.cboUnitOfMeasurement.Size = New System.Drawing.Size(112, 21)
        Me.cboUnitOfMeasurement.TabIndex = 3
        Me.cboUnitOfMeasurement.Tag = "Unit of Measure"
        '
        'lblUnitOfMeasurement
        '
        Me.lblUnitOfMeasurement.AutoSize = True
        Me.lblUnitOfMeasurement.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblUnitOfMeasurement.Location = New System.Drawing.Point(28, 103)
        Me.lblUnitOfMeasurement.Name = "lblUnitOfMeasurement"
        Me.lblUnitOfMeasurement.Size = New System.Drawing.Size(84, 16)
        Me.lblUnitOfMeasurement.TabIndex = 42
        Me.lblUnitOfMeasurement.Text = "Unit of Measure"
        '
        'txtUPC
        '
        Me.txtUPC.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtUPC.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtUPC.Location = New System.Drawing.Point(128, 136)
        Me.txtUPC.Name = "txtUPC"
        Me.txtUPC.Size = New System.Drawing.Size(112, 20)
        Me.txtUPC.TabIndex = 4
        Me.txtUPC.Text = ""
        '
        'lblUPC
        '
        Me.lblUPC.AutoSize = True
        Me.lblUPC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblUPC.Location = New System.Drawing.Point(86, 139)
        Me.lblUPC.Name = "lblUPC"
        Me.lblUPC.Size = New System.Drawing.Size(28, 16)
        Me.lblUPC.TabIndex = 43
        Me.lblUPC.Text = "UPC"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(232, 168)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(312, 168)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'txtProductId
        '
        Me.txtProductId.AutoSize = False
        Me.txtProductId.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtProductId.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtProductId.Location = New System.Drawing.Point(128, 8)
        Me.txtProductId.Name = "txtProductId"
        Me.txtProductId.ReadOnly = True
        Me.txtProductId.Size = New System.Drawing.Size(44, 19)
        Me.txtProductId.TabIndex = 0
        Me.txtProductId.TabStop = False
        Me.txtProductId.Text = ""
        '
        'frmProduct
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(392, 196)
        Me.Controls.Add(Me.txtProductId)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtUPC)
        Me.Controls.Add(Me.lblUPC)
        Me.Controls.Add(Me.cboUnitOfMeasurement)
        Me.Controls.Add(Me.lblUnitOfMeasurement)
        Me.Controls.Add(Me.txtProductName)
        Me.Controls.Add(Me.lblProductName)
        Me.Controls.Add(Me.cboCommodity)
        Me.Controls.Add(Me.lblCommodity)
        Me.Controls.Add(Me.lblProductID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
        HelpProvider1.SetHelpKeyword(Me, "FinMgt\Product_SCREEN.htm")
        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProduct"
        HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Product"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
