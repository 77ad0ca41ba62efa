Namespace WIC.Windows.Inventory
Partial Class frmProduct
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cboClass = New System.Windows.Forms.ComboBox
        Me.btnBrand = New System.Windows.Forms.Button
        Me.lblSubClassType = New System.Windows.Forms.Label
        Me.lblUnitofMeasure = New System.Windows.Forms.Label
        Me.cboSubClass = New System.Windows.Forms.ComboBox
        Me.btnManfacturer = New System.Windows.Forms.Button
        Me.cboSubClassUse = New System.Windows.Forms.ComboBox
        Me.cboSubClassType = New System.Windows.Forms.ComboBox
        Me.cboManufacturer = New System.Windows.Forms.ComboBox
        Me.cboBrands = New System.Windows.Forms.ComboBox
        Me.cboBrandTypes = New System.Windows.Forms.ComboBox
        Me.cboUnits = New System.Windows.Forms.ComboBox
        Me.btnBrandType = New System.Windows.Forms.Button
        Me.lblClass = New System.Windows.Forms.Label
        Me.lblBrand = New System.Windows.Forms.Label
        Me.lblSubClassUse = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.lblSubClass = New System.Windows.Forms.Label
        Me.lblManufacturer = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblWicUom = New System.Windows.Forms.Label
        Me.cboWicUom = New System.Windows.Forms.ComboBox
        Me.lblWicPkgUnits = New System.Windows.Forms.Label
        Me.txtWicPkgUnits = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(204, 336)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 14
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(288, 336)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        '
        'cboClass
        '
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.Location = New System.Drawing.Point(152, 16)
        Me.cboClass.Name = "cboClass"
        Me.cboClass.Size = New System.Drawing.Size(188, 21)
        Me.cboClass.TabIndex = 1
        Me.cboClass.Tag = "ProductClass"
        '
        'btnBrand
        '
        Me.btnBrand.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrand.Location = New System.Drawing.Point(344, 175)
        Me.btnBrand.Name = "btnBrand"
        Me.btnBrand.Size = New System.Drawing.Size(24, 23)
        Me.btnBrand.TabIndex = 8
        Me.btnBrand.Text = "..."
        '
        'lblSubClassType
        '
        Me.lblSubClassType.Location = New System.Drawing.Point(64, 116)
        Me.lblSubClassType.Name = "lblSubClassType"
        Me.lblSubClassType.Size = New System.Drawing.Size(82, 16)
        Me.lblSubClassType.TabIndex = 6
        Me.lblSubClassType.Text = "Sub-class Type"
        Me.lblSubClassType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnitofMeasure
        '
        Me.lblUnitofMeasure.Location = New System.Drawing.Point(60, 244)
        Me.lblUnitofMeasure.Name = "lblUnitofMeasure"
        Me.lblUnitofMeasure.Size = New System.Drawing.Size(84, 16)
        Me.lblUnitofMeasure.TabIndex = 17
        Me.lblUnitofMeasure.Text = "Unit of Measure"
        Me.lblUnitofMeasure.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSubClass
        '
        Me.cboSubClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubClass.Location = New System.Drawing.Point(152, 48)
        Me.cboSubClass.Name = "cboSubClass"
        Me.cboSubClass.Size = New System.Drawing.Size(188, 21)
        Me.cboSubClass.TabIndex = 2
        Me.cboSubClass.Tag = "SubClass"
        '
        'btnManfacturer
        '
        Me.btnManfacturer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnManfacturer.Location = New System.Drawing.Point(344, 143)
        Me.btnManfacturer.Name = "btnManfacturer"
        Me.btnManfacturer.Size = New System.Drawing.Size(24, 23)
        Me.btnManfacturer.TabIndex = 6
        Me.btnManfacturer.Text = "..."
        '
        'cboSubClassUse
        '
        Me.cboSubClassUse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubClassUse.Location = New System.Drawing.Point(152, 80)
        Me.cboSubClassUse.Name = "cboSubClassUse"
        Me.cboSubClassUse.Size = New System.Drawing.Size(188, 21)
        Me.cboSubClassUse.TabIndex = 3
        Me.cboSubClassUse.Tag = "SubClassUse"
        '
        'cboSubClassType
        '
        Me.cboSubClassType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubClassType.Location = New System.Drawing.Point(152, 112)
        Me.cboSubClassType.Name = "cboSubClassType"
        Me.cboSubClassType.Size = New System.Drawing.Size(188, 21)
        Me.cboSubClassType.TabIndex = 4
        Me.cboSubClassType.Tag = "SubClassType"
        '
        'cboManufacturer
        '
        Me.cboManufacturer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboManufacturer.Location = New System.Drawing.Point(152, 144)
        Me.cboManufacturer.Name = "cboManufacturer"
        Me.cboManufacturer.Size = New System.Drawing.Size(188, 21)
        Me.cboManufacturer.TabIndex = 5
        Me.cboManufacturer.Tag = "Manufacturer"
        '
        'cboBrands
        '
        Me.cboBrands.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBrands.Location = New System.Drawing.Point(152, 176)
        Me.cboBrands.Name = "cboBrands"
        Me.cboBrands.Size = New System.Drawing.Size(188, 21)
        Me.cboBrands.TabIndex = 7
        Me.cboBrands.Tag = "ManufacturerBrand"
        '
        'cboBrandTypes
        '
        Me.cboBrandTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBrandTypes.Location = New System.Drawing.Point(152, 208)
        Me.cboBrandTypes.Name = "cboBrandTypes"
        Me.cboBrandTypes.Size = New System.Drawing.Size(188, 21)
        Me.cboBrandTypes.TabIndex = 9
        Me.cboBrandTypes.Tag = "BrandType"
        '
        'cboUnits
        '
        Me.cboUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnits.Location = New System.Drawing.Point(152, 240)
        Me.cboUnits.Name = "cboUnits"
        Me.cboUnits.Size = New System.Drawing.Size(188, 21)
        Me.cboUnits.TabIndex = 11
        Me.cboUnits.Tag = "Unit of Measure"
        '
        'btnBrandType
        '
        Me.btnBrandType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrandType.Location = New System.Drawing.Point(344, 207)
        Me.btnBrandType.Name = "btnBrandType"
        Me.btnBrandType.Size = New System.Drawing.Size(24, 23)
        Me.btnBrandType.TabIndex = 10
        Me.btnBrandType.Text = "..."
        '
        'lblClass
        '
        Me.lblClass.Location = New System.Drawing.Point(112, 20)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(33, 16)
        Me.lblClass.TabIndex = 0
        Me.lblClass.Text = "Class"
        Me.lblClass.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBrand
        '
        Me.lblBrand.Location = New System.Drawing.Point(112, 180)
        Me.lblBrand.Name = "lblBrand"
        Me.lblBrand.Size = New System.Drawing.Size(34, 16)
        Me.lblBrand.TabIndex = 11
        Me.lblBrand.Text = "Brand"
        Me.lblBrand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubClassUse
        '
        Me.lblSubClassUse.Location = New System.Drawing.Point(68, 84)
        Me.lblSubClassUse.Name = "lblSubClassUse"
        Me.lblSubClassUse.Size = New System.Drawing.Size(77, 16)
        Me.lblSubClassUse.TabIndex = 4
        Me.lblSubClassUse.Text = "Sub-class Use"
        Me.lblSubClassUse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(116, 212)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(29, 16)
        Me.lblType.TabIndex = 14
        Me.lblType.Text = "Type"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubClass
        '
        Me.lblSubClass.Location = New System.Drawing.Point(16, 52)
        Me.lblSubClass.Name = "lblSubClass"
        Me.lblSubClass.Size = New System.Drawing.Size(128, 16)
        Me.lblSubClass.TabIndex = 2
        Me.lblSubClass.Text = "Sub-class"
        Me.lblSubClass.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblManufacturer
        '
        Me.lblManufacturer.Location = New System.Drawing.Point(76, 148)
        Me.lblManufacturer.Name = "lblManufacturer"
        Me.lblManufacturer.Size = New System.Drawing.Size(71, 16)
        Me.lblManufacturer.TabIndex = 8
        Me.lblManufacturer.Text = "Manufacturer"
        Me.lblManufacturer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWicUom
        '
        Me.lblWicUom.Location = New System.Drawing.Point(32, 276)
        Me.lblWicUom.Name = "lblWicUom"
        Me.lblWicUom.Size = New System.Drawing.Size(112, 16)
        Me.lblWicUom.TabIndex = 21
        Me.lblWicUom.Text = "WIC Equivalent UOM"
        Me.lblWicUom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboWicUom
        '
        Me.cboWicUom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWicUom.Location = New System.Drawing.Point(152, 272)
        Me.cboWicUom.Name = "cboWicUom"
        Me.cboWicUom.Size = New System.Drawing.Size(188, 21)
        Me.cboWicUom.TabIndex = 12
        Me.cboWicUom.Tag = "WIC Equivalent UOM"
        '
        'lblWicPkgUnits
        '
        Me.lblWicPkgUnits.Location = New System.Drawing.Point(8, 308)
        Me.lblWicPkgUnits.Name = "lblWicPkgUnits"
        Me.lblWicPkgUnits.Size = New System.Drawing.Size(134, 16)
        Me.lblWicPkgUnits.TabIndex = 23
        Me.lblWicPkgUnits.Text = "WIC Equivalent Pkg Units"
        Me.lblWicPkgUnits.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWicPkgUnits
        '
        Me.txtWicPkgUnits.Location = New System.Drawing.Point(152, 304)
        Me.txtWicPkgUnits.MaxLength = 6
        Me.txtWicPkgUnits.Name = "txtWicPkgUnits"
        Me.txtWicPkgUnits.Size = New System.Drawing.Size(48, 20)
        Me.txtWicPkgUnits.TabIndex = 13
        Me.txtWicPkgUnits.Tag = "WIC Equivalent Pkg Units"
        Me.txtWicPkgUnits.Text = ""
        '
        'frmProduct
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(382, 372)
        Me.Controls.Add(Me.txtWicPkgUnits)
        Me.Controls.Add(Me.lblWicPkgUnits)
        Me.Controls.Add(Me.lblWicUom)
        Me.Controls.Add(Me.cboWicUom)
        Me.Controls.Add(Me.lblSubClassType)
        Me.Controls.Add(Me.lblUnitofMeasure)
        Me.Controls.Add(Me.lblClass)
        Me.Controls.Add(Me.lblBrand)
        Me.Controls.Add(Me.lblSubClassUse)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.lblSubClass)
        Me.Controls.Add(Me.lblManufacturer)
        Me.Controls.Add(Me.btnBrand)
        Me.Controls.Add(Me.cboClass)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboSubClass)
        Me.Controls.Add(Me.btnManfacturer)
        Me.Controls.Add(Me.cboSubClassUse)
        Me.Controls.Add(Me.cboSubClassType)
        Me.Controls.Add(Me.cboManufacturer)
        Me.Controls.Add(Me.cboBrands)
        Me.Controls.Add(Me.cboBrandTypes)
        Me.Controls.Add(Me.cboUnits)
        Me.Controls.Add(Me.btnBrandType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "SO\Product_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProduct"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmProduct"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboClass As System.Windows.Forms.ComboBox
    Friend WithEvents lblSubClassType As System.Windows.Forms.Label
    Friend WithEvents lblUnitofMeasure As System.Windows.Forms.Label
    Friend WithEvents lblClass As System.Windows.Forms.Label
    Friend WithEvents lblSubClass As System.Windows.Forms.Label
    Friend WithEvents lblBrand As System.Windows.Forms.Label
    Friend WithEvents lblSubClassUse As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblManufacturer As System.Windows.Forms.Label
    Friend WithEvents cboSubClass As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubClassUse As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubClassType As System.Windows.Forms.ComboBox
    Friend WithEvents cboManufacturer As System.Windows.Forms.ComboBox
    Friend WithEvents cboBrands As System.Windows.Forms.ComboBox
    Friend WithEvents cboBrandTypes As System.Windows.Forms.ComboBox
    Friend WithEvents cboUnits As System.Windows.Forms.ComboBox
    Friend WithEvents btnBrand As System.Windows.Forms.Button
    Friend WithEvents btnManfacturer As System.Windows.Forms.Button
    Friend WithEvents btnBrandType As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblWicUom As System.Windows.Forms.Label
    Friend WithEvents cboWicUom As System.Windows.Forms.ComboBox
    Friend WithEvents txtWicPkgUnits As System.Windows.Forms.TextBox
    Friend WithEvents lblWicPkgUnits As System.Windows.Forms.Label
End Class
End Namespace
