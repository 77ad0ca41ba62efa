<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateFoodDistributionItem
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdateFoodDistributionItem))
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblDistributionItemID = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cboBaseFoodCategory = New System.Windows.Forms.ComboBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.chkIsActive = New System.Windows.Forms.CheckBox
        Me.cboEbtCategory = New System.Windows.Forms.ComboBox
        Me.cboEbtSubcategory = New System.Windows.Forms.ComboBox
        Me.lblEbtCat = New System.Windows.Forms.Label
        Me.lblEbtSubcat = New System.Windows.Forms.Label
        Me.lblEBTUnitConv = New System.Windows.Forms.Label
        Me.umeEBTUnitConv = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.lblConvertsTo = New System.Windows.Forms.Label
        Me.lblCatSubCatUnits = New System.Windows.Forms.Label
        Me.grpDirectShipment = New System.Windows.Forms.GroupBox
        Me.uneDSPrice = New WIC.Windows.Common.UltraNumericEditorControl(Me.components)
        Me.lblDSPrice = New System.Windows.Forms.Label
        Me.chkAllowDirectShipment = New System.Windows.Forms.CheckBox
        Me.chkAllowSvcSiteRedemption = New System.Windows.Forms.CheckBox
        Me.gbSvcStRdmptn = New System.Windows.Forms.GroupBox
        Me.uneAllowSvcSiteRdmptnPrice = New WIC.Windows.Common.UltraNumericEditorControl(Me.components)
        Me.lblASSRCurrentPrice = New System.Windows.Forms.Label
        Me.grpDirectShipment.SuspendLayout()
        CType(Me.uneDSPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSvcStRdmptn.SuspendLayout()
        CType(Me.uneAllowSvcSiteRdmptnPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(48, 36)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(64, 23)
        Me.lblDescription.TabIndex = 11
        Me.lblDescription.Text = "Description"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDistributionItemID
        '
        Me.lblDistributionItemID.Location = New System.Drawing.Point(4, 12)
        Me.lblDistributionItemID.Name = "lblDistributionItemID"
        Me.lblDistributionItemID.Size = New System.Drawing.Size(108, 23)
        Me.lblDistributionItemID.TabIndex = 10
        Me.lblDistributionItemID.Text = "Base Food Category"
        Me.lblDistributionItemID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(120, 36)
        Me.txtDescription.MaxLength = 60
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(298, 20)
        Me.txtDescription.TabIndex = 1
        Me.txtDescription.Tag = "Description"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(260, 327)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(340, 327)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'cboBaseFoodCategory
        '
        Me.cboBaseFoodCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBaseFoodCategory.Location = New System.Drawing.Point(119, 8)
        Me.cboBaseFoodCategory.Name = "cboBaseFoodCategory"
        Me.cboBaseFoodCategory.Size = New System.Drawing.Size(299, 21)
        Me.cboBaseFoodCategory.TabIndex = 0
        Me.cboBaseFoodCategory.Tag = "BaseFoodCategory"
        '
        'chkIsActive
        '
        Me.chkIsActive.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIsActive.Location = New System.Drawing.Point(121, 63)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Size = New System.Drawing.Size(55, 24)
        Me.chkIsActive.TabIndex = 2
        Me.chkIsActive.Text = "Active"
        '
        'cboEbtCategory
        '
        Me.cboEbtCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEbtCategory.Location = New System.Drawing.Point(119, 227)
        Me.cboEbtCategory.Name = "cboEbtCategory"
        Me.cboEbtCategory.Size = New System.Drawing.Size(300, 21)
        Me.cboEbtCategory.TabIndex = 4
        Me.cboEbtCategory.Tag = "EBTCat"
        '
        'cboEbtSubcategory
        '
        Me.cboEbtSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEbtSubcategory.Location = New System.Drawing.Point(119, 259)
        Me.cboEbtSubcategory.Name = "cboEbtSubcategory"
        Me.cboEbtSubcategory.Size = New System.Drawing.Size(300, 21)
        Me.cboEbtSubcategory.TabIndex = 5
        Me.cboEbtSubcategory.Tag = "EBTSubCat"
        '
        'lblEbtCat
        '
        Me.lblEbtCat.Location = New System.Drawing.Point(4, 230)
        Me.lblEbtCat.Name = "lblEbtCat"
        Me.lblEbtCat.Size = New System.Drawing.Size(108, 23)
        Me.lblEbtCat.TabIndex = 14
        Me.lblEbtCat.Text = "EBT Category"
        Me.lblEbtCat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEbtSubcat
        '
        Me.lblEbtSubcat.Location = New System.Drawing.Point(4, 259)
        Me.lblEbtSubcat.Name = "lblEbtSubcat"
        Me.lblEbtSubcat.Size = New System.Drawing.Size(108, 23)
        Me.lblEbtSubcat.TabIndex = 15
        Me.lblEbtSubcat.Text = "EBT Subcategory"
        Me.lblEbtSubcat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEBTUnitConv
        '
        Me.lblEBTUnitConv.Location = New System.Drawing.Point(-19, 291)
        Me.lblEBTUnitConv.Name = "lblEBTUnitConv"
        Me.lblEBTUnitConv.Size = New System.Drawing.Size(131, 23)
        Me.lblEBTUnitConv.TabIndex = 16
        Me.lblEBTUnitConv.Text = "EBT Unit Conversion"
        Me.lblEBTUnitConv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblEBTUnitConv.Visible = False
        '
        'umeEBTUnitConv
        '
        Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeEBTUnitConv.Appearance = Appearance1
        Me.umeEBTUnitConv.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Double]
        Me.umeEBTUnitConv.InputMask = "nnnn.nn"
        Me.umeEBTUnitConv.Location = New System.Drawing.Point(120, 293)
        Me.umeEBTUnitConv.Name = "umeEBTUnitConv"
        Me.umeEBTUnitConv.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeEBTUnitConv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.umeEBTUnitConv.Size = New System.Drawing.Size(56, 20)
        Me.umeEBTUnitConv.TabIndex = 6
        Me.umeEBTUnitConv.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeEBTUnitConv.Tag = "EBTConvUnits"
        Me.umeEBTUnitConv.Visible = False
        '
        'lblConvertsTo
        '
        Me.lblConvertsTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConvertsTo.Location = New System.Drawing.Point(116, 201)
        Me.lblConvertsTo.Name = "lblConvertsTo"
        Me.lblConvertsTo.Size = New System.Drawing.Size(108, 23)
        Me.lblConvertsTo.TabIndex = 13
        Me.lblConvertsTo.Text = "Converts To:"
        Me.lblConvertsTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCatSubCatUnits
        '
        Me.lblCatSubCatUnits.Location = New System.Drawing.Point(179, 292)
        Me.lblCatSubCatUnits.Name = "lblCatSubCatUnits"
        Me.lblCatSubCatUnits.Size = New System.Drawing.Size(108, 23)
        Me.lblCatSubCatUnits.TabIndex = 17
        Me.lblCatSubCatUnits.Text = "Units"
        Me.lblCatSubCatUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCatSubCatUnits.Visible = False
        '
        'grpDirectShipment
        '
        Me.grpDirectShipment.Controls.Add(Me.uneDSPrice)
        Me.grpDirectShipment.Controls.Add(Me.lblDSPrice)
        Me.grpDirectShipment.Controls.Add(Me.chkAllowDirectShipment)
        Me.grpDirectShipment.Location = New System.Drawing.Point(51, 144)
        Me.grpDirectShipment.Name = "grpDirectShipment"
        Me.grpDirectShipment.Size = New System.Drawing.Size(367, 50)
        Me.grpDirectShipment.TabIndex = 3
        Me.grpDirectShipment.TabStop = False
        Me.grpDirectShipment.Text = "Direct Shipment"
        '
        'uneDSPrice
        '
        Appearance2.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance2.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uneDSPrice.Appearance = Appearance2
        Me.uneDSPrice.Location = New System.Drawing.Point(294, 20)
        Me.uneDSPrice.MaskInput = "$nn,nnn.nn"
        Me.uneDSPrice.Name = "uneDSPrice"
        Me.uneDSPrice.Nullable = True
        Me.uneDSPrice.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Decimal]
        Me.uneDSPrice.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneDSPrice.Size = New System.Drawing.Size(64, 21)
        Me.uneDSPrice.TabIndex = 2
        Me.uneDSPrice.Tag = "DSPrice"
        Me.uneDSPrice.Value = Nothing
        '
        'lblDSPrice
        '
        Me.lblDSPrice.Location = New System.Drawing.Point(219, 20)
        Me.lblDSPrice.Name = "lblDSPrice"
        Me.lblDSPrice.Size = New System.Drawing.Size(72, 20)
        Me.lblDSPrice.TabIndex = 1
        Me.lblDSPrice.Text = "Current Price"
        Me.lblDSPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAllowDirectShipment
        '
        Me.chkAllowDirectShipment.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAllowDirectShipment.Location = New System.Drawing.Point(8, 19)
        Me.chkAllowDirectShipment.Name = "chkAllowDirectShipment"
        Me.chkAllowDirectShipment.Size = New System.Drawing.Size(134, 24)
        Me.chkAllowDirectShipment.TabIndex = 0
        Me.chkAllowDirectShipment.Text = "Allow Direct Shipment"
        '
        'chkAllowSvcSiteRedemption
        '
        Me.chkAllowSvcSiteRedemption.AutoSize = True
        Me.chkAllowSvcSiteRedemption.Location = New System.Drawing.Point(8, 23)
        Me.chkAllowSvcSiteRedemption.Name = "chkAllowSvcSiteRedemption"
        Me.chkAllowSvcSiteRedemption.Size = New System.Drawing.Size(171, 17)
        Me.chkAllowSvcSiteRedemption.TabIndex = 18
        Me.chkAllowSvcSiteRedemption.Text = "Allow Service Site Redemption"
        Me.chkAllowSvcSiteRedemption.UseVisualStyleBackColor = True
        '
        'gbSvcStRdmptn
        '
        Me.gbSvcStRdmptn.Controls.Add(Me.uneAllowSvcSiteRdmptnPrice)
        Me.gbSvcStRdmptn.Controls.Add(Me.chkAllowSvcSiteRedemption)
        Me.gbSvcStRdmptn.Controls.Add(Me.lblASSRCurrentPrice)
        Me.gbSvcStRdmptn.Location = New System.Drawing.Point(51, 88)
        Me.gbSvcStRdmptn.Name = "gbSvcStRdmptn"
        Me.gbSvcStRdmptn.Size = New System.Drawing.Size(367, 50)
        Me.gbSvcStRdmptn.TabIndex = 4
        Me.gbSvcStRdmptn.TabStop = False
        Me.gbSvcStRdmptn.Text = "Service Site Redemption"
        '
        'uneAllowSvcSiteRdmptnPrice
        '
        Appearance3.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance3.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uneAllowSvcSiteRdmptnPrice.Appearance = Appearance3
        Me.uneAllowSvcSiteRdmptnPrice.Location = New System.Drawing.Point(294, 20)
        Me.uneAllowSvcSiteRdmptnPrice.MaskInput = "$nn,nnn.nn"
        Me.uneAllowSvcSiteRdmptnPrice.Name = "uneAllowSvcSiteRdmptnPrice"
        Me.uneAllowSvcSiteRdmptnPrice.Nullable = True
        Me.uneAllowSvcSiteRdmptnPrice.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Decimal]
        Me.uneAllowSvcSiteRdmptnPrice.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAllowSvcSiteRdmptnPrice.Size = New System.Drawing.Size(64, 21)
        Me.uneAllowSvcSiteRdmptnPrice.TabIndex = 2
        Me.uneAllowSvcSiteRdmptnPrice.Tag = "AOSRPrice"
        Me.uneAllowSvcSiteRdmptnPrice.Value = Nothing
        '
        'lblASSRCurrentPrice
        '
        Me.lblASSRCurrentPrice.Location = New System.Drawing.Point(216, 20)
        Me.lblASSRCurrentPrice.Name = "lblASSRCurrentPrice"
        Me.lblASSRCurrentPrice.Size = New System.Drawing.Size(75, 20)
        Me.lblASSRCurrentPrice.TabIndex = 1
        Me.lblASSRCurrentPrice.Text = "Current Price"
        Me.lblASSRCurrentPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmUpdateFoodDistributionItem
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(430, 361)
        Me.Controls.Add(Me.gbSvcStRdmptn)
        Me.Controls.Add(Me.grpDirectShipment)
        Me.Controls.Add(Me.lblCatSubCatUnits)
        Me.Controls.Add(Me.lblConvertsTo)
        Me.Controls.Add(Me.umeEBTUnitConv)
        Me.Controls.Add(Me.lblEBTUnitConv)
        Me.Controls.Add(Me.lblEbtSubcat)
        Me.Controls.Add(Me.lblEbtCat)
        Me.Controls.Add(Me.cboEbtSubcategory)
        Me.Controls.Add(Me.cboEbtCategory)
        Me.Controls.Add(Me.chkIsActive)
        Me.Controls.Add(Me.cboBaseFoodCategory)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblDistributionItemID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(255, 128, 0)
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Food_Distribution_Item_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateFoodDistributionItem"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpDirectShipment.ResumeLayout(False)
        Me.grpDirectShipment.PerformLayout()
        CType(Me.uneDSPrice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSvcStRdmptn.ResumeLayout(False)
        Me.gbSvcStRdmptn.PerformLayout()
        CType(Me.uneAllowSvcSiteRdmptnPrice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblDistributionItemID As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents cboBaseFoodCategory As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents chkIsActive As System.Windows.Forms.CheckBox
    Friend WithEvents cboEbtCategory As System.Windows.Forms.ComboBox
    Friend WithEvents cboEbtSubcategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblEbtCat As System.Windows.Forms.Label
    Friend WithEvents lblEBTUnitConv As System.Windows.Forms.Label
    Friend WithEvents umeEBTUnitConv As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblConvertsTo As System.Windows.Forms.Label
    Friend WithEvents lblCatSubCatUnits As System.Windows.Forms.Label
    Friend WithEvents grpDirectShipment As System.Windows.Forms.GroupBox
    Friend WithEvents chkAllowDirectShipment As System.Windows.Forms.CheckBox
    Friend WithEvents uneDSPrice As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents lblDSPrice As System.Windows.Forms.Label
    Friend WithEvents gbSvcStRdmptn As System.Windows.Forms.GroupBox
    Friend WithEvents uneAllowSvcSiteRdmptnPrice As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents lblASSRCurrentPrice As System.Windows.Forms.Label
    Friend WithEvents chkAllowSvcSiteRedemption As System.Windows.Forms.CheckBox
    Friend WithEvents lblEbtSubcat As System.Windows.Forms.Label
End Class
