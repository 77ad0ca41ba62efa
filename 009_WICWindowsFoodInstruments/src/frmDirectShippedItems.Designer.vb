<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDirectShippedItems
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnUseDefault As System.Windows.Forms.Button
    Friend WithEvents grpFoodPrescription As WIC.Windows.Common.GroupBox
    Friend WithEvents btnAddItem As System.Windows.Forms.Button
    Friend WithEvents btnEditItem As System.Windows.Forms.Button
    Friend WithEvents btnDeleteItem As System.Windows.Forms.Button
    Protected WithEvents uccEffectiveDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblEffectiveDate As System.Windows.Forms.Label
    Friend WithEvents grpMilkProducts As WIC.Windows.Common.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMaximumValue As System.Windows.Forms.Label
    Friend WithEvents lblAllocatedValue As System.Windows.Forms.Label
    Friend WithEvents lblAllocated As System.Windows.Forms.Label
    Friend WithEvents lblRemainingValue As System.Windows.Forms.Label
    Friend WithEvents lblRemaining As System.Windows.Forms.Label
    Friend WithEvents lblEnhancedBFPrescription As System.Windows.Forms.Label
    Friend WithEvents btnDistribution As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.grpOrder = New System.Windows.Forms.GroupBox()
        Me.lblQuantity = New Infragistics.Win.Misc.UltraLabel()
        Me.lblFormulaCaption = New Infragistics.Win.Misc.UltraLabel()
        Me.lblFormula = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBenefitPeriod = New Infragistics.Win.Misc.UltraLabel()
        Me.lblQuantityCaption = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBenefitPeriodCaption = New Infragistics.Win.Misc.UltraLabel()
        Me.grpParticipant = New System.Windows.Forms.GroupBox()
        Me.lblName = New Infragistics.Win.Misc.UltraLabel()
        Me.lblStateWicID = New Infragistics.Win.Misc.UltraLabel()
        Me.lblNameCaption = New Infragistics.Win.Misc.UltraLabel()
        Me.lblStateWICIDCaption = New Infragistics.Win.Misc.UltraLabel()
        Me.grpShipTo = New System.Windows.Forms.GroupBox()
        Me.rbtnInStock = New System.Windows.Forms.RadioButton()
        Me.rbtnParticipant = New System.Windows.Forms.RadioButton()
        Me.rbtnClinic = New System.Windows.Forms.RadioButton()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnNextFinish = New System.Windows.Forms.Button()
        Me.chkPrintOrder = New System.Windows.Forms.CheckBox()
        Me.chkPrintReceipt = New System.Windows.Forms.CheckBox()
        Me.chkDirectShip = New System.Windows.Forms.CheckBox()
        Me.grpShipToAddress = New System.Windows.Forms.GroupBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.umeZip = New WIC.Windows.Common.UltraMaskedEditControl()
        Me.umeState = New WIC.Windows.Common.UltraMaskedEditControl()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.lblZIPCaption = New Infragistics.Win.Misc.UltraLabel()
        Me.lblStateCaption = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCityCaption = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAddressCaption = New Infragistics.Win.Misc.UltraLabel()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpOrder.SuspendLayout()
        Me.grpParticipant.SuspendLayout()
        Me.grpShipTo.SuspendLayout()
        Me.grpShipToAddress.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpOrder
        '
        Me.grpOrder.Controls.Add(Me.lblQuantity)
        Me.grpOrder.Controls.Add(Me.lblFormulaCaption)
        Me.grpOrder.Controls.Add(Me.lblFormula)
        Me.grpOrder.Controls.Add(Me.lblBenefitPeriod)
        Me.grpOrder.Controls.Add(Me.lblQuantityCaption)
        Me.grpOrder.Controls.Add(Me.lblBenefitPeriodCaption)
        Me.grpOrder.Location = New System.Drawing.Point(13, 213)
        Me.grpOrder.Name = "grpOrder"
        Me.grpOrder.Size = New System.Drawing.Size(502, 148)
        Me.grpOrder.TabIndex = 4
        Me.grpOrder.TabStop = False
        Me.grpOrder.Text = "Order"
        '
        'lblQuantity
        '
        Appearance1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblQuantity.Appearance = Appearance1
        Me.lblQuantity.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblQuantity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuantity.Location = New System.Drawing.Point(107, 116)
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Size = New System.Drawing.Size(389, 18)
        Me.lblQuantity.TabIndex = 5
        Me.lblQuantity.Tag = "Quantity"
        Me.lblQuantity.Text = "X"
        '
        'lblFormulaCaption
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.lblFormulaCaption.Appearance = Appearance2
        Me.lblFormulaCaption.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFormulaCaption.Location = New System.Drawing.Point(4, 48)
        Me.lblFormulaCaption.Name = "lblFormulaCaption"
        Me.lblFormulaCaption.Size = New System.Drawing.Size(89, 18)
        Me.lblFormulaCaption.TabIndex = 2
        Me.lblFormulaCaption.Text = "Formula"
        '
        'lblFormula
        '
        Appearance3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFormula.Appearance = Appearance3
        Me.lblFormula.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFormula.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormula.Location = New System.Drawing.Point(107, 48)
        Me.lblFormula.Name = "lblFormula"
        Me.lblFormula.Size = New System.Drawing.Size(389, 54)
        Me.lblFormula.TabIndex = 3
        Me.lblFormula.Tag = "Formula"
        Me.lblFormula.Text = "X"
        '
        'lblBenefitPeriod
        '
        Appearance4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblBenefitPeriod.Appearance = Appearance4
        Me.lblBenefitPeriod.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBenefitPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblBenefitPeriod.Location = New System.Drawing.Point(107, 24)
        Me.lblBenefitPeriod.Name = "lblBenefitPeriod"
        Me.lblBenefitPeriod.Size = New System.Drawing.Size(389, 18)
        Me.lblBenefitPeriod.TabIndex = 1
        Me.lblBenefitPeriod.Tag = "BenefitNumber"
        '
        'lblQuantityCaption
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.lblQuantityCaption.Appearance = Appearance5
        Me.lblQuantityCaption.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblQuantityCaption.Location = New System.Drawing.Point(19, 116)
        Me.lblQuantityCaption.Name = "lblQuantityCaption"
        Me.lblQuantityCaption.Size = New System.Drawing.Size(74, 18)
        Me.lblQuantityCaption.TabIndex = 4
        Me.lblQuantityCaption.Text = "Quantity"
        '
        'lblBenefitPeriodCaption
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.lblBenefitPeriodCaption.Appearance = Appearance6
        Me.lblBenefitPeriodCaption.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBenefitPeriodCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblBenefitPeriodCaption.Location = New System.Drawing.Point(4, 24)
        Me.lblBenefitPeriodCaption.Name = "lblBenefitPeriodCaption"
        Me.lblBenefitPeriodCaption.Size = New System.Drawing.Size(89, 18)
        Me.lblBenefitPeriodCaption.TabIndex = 0
        Me.lblBenefitPeriodCaption.Text = "Benefit Period"
        '
        'grpParticipant
        '
        Me.grpParticipant.Controls.Add(Me.lblName)
        Me.grpParticipant.Controls.Add(Me.lblStateWicID)
        Me.grpParticipant.Controls.Add(Me.lblNameCaption)
        Me.grpParticipant.Controls.Add(Me.lblStateWICIDCaption)
        Me.grpParticipant.Location = New System.Drawing.Point(12, 36)
        Me.grpParticipant.Name = "grpParticipant"
        Me.grpParticipant.Size = New System.Drawing.Size(503, 54)
        Me.grpParticipant.TabIndex = 1
        Me.grpParticipant.TabStop = False
        Me.grpParticipant.Text = "Participant"
        '
        'lblName
        '
        Appearance7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblName.Appearance = Appearance7
        Me.lblName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(228, 24)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(269, 18)
        Me.lblName.TabIndex = 3
        Me.lblName.Text = "XXXXX"
        '
        'lblStateWicID
        '
        Appearance8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStateWicID.Appearance = Appearance8
        Me.lblStateWicID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStateWicID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStateWicID.Location = New System.Drawing.Point(91, 24)
        Me.lblStateWicID.Name = "lblStateWicID"
        Me.lblStateWicID.Size = New System.Drawing.Size(85, 18)
        Me.lblStateWicID.TabIndex = 1
        Me.lblStateWicID.Text = "00000000"
        '
        'lblNameCaption
        '
        Me.lblNameCaption.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNameCaption.Location = New System.Drawing.Point(182, 24)
        Me.lblNameCaption.Name = "lblNameCaption"
        Me.lblNameCaption.Size = New System.Drawing.Size(40, 18)
        Me.lblNameCaption.TabIndex = 2
        Me.lblNameCaption.Text = "Name"
        '
        'lblStateWICIDCaption
        '
        Me.lblStateWICIDCaption.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStateWICIDCaption.Location = New System.Drawing.Point(13, 24)
        Me.lblStateWICIDCaption.Name = "lblStateWICIDCaption"
        Me.lblStateWICIDCaption.Size = New System.Drawing.Size(75, 18)
        Me.lblStateWICIDCaption.TabIndex = 0
        Me.lblStateWICIDCaption.Text = "State WIC ID"
        '
        'grpShipTo
        '
        Me.grpShipTo.Controls.Add(Me.rbtnInStock)
        Me.grpShipTo.Controls.Add(Me.rbtnParticipant)
        Me.grpShipTo.Controls.Add(Me.rbtnClinic)
        Me.grpShipTo.Location = New System.Drawing.Point(13, 99)
        Me.grpShipTo.Name = "grpShipTo"
        Me.grpShipTo.Size = New System.Drawing.Size(133, 104)
        Me.grpShipTo.TabIndex = 2
        Me.grpShipTo.TabStop = False
        Me.grpShipTo.Text = "Ship to"
        '
        'rbtnInStock
        '
        Me.rbtnInStock.Location = New System.Drawing.Point(29, 72)
        Me.rbtnInStock.Name = "rbtnInStock"
        Me.rbtnInStock.Size = New System.Drawing.Size(86, 16)
        Me.rbtnInStock.TabIndex = 2
        Me.rbtnInStock.Text = "In Stock"
        '
        'rbtnParticipant
        '
        Me.rbtnParticipant.Location = New System.Drawing.Point(29, 45)
        Me.rbtnParticipant.Name = "rbtnParticipant"
        Me.rbtnParticipant.Size = New System.Drawing.Size(86, 19)
        Me.rbtnParticipant.TabIndex = 1
        Me.rbtnParticipant.Text = "Participant"
        '
        'rbtnClinic
        '
        Me.rbtnClinic.Checked = True
        Me.rbtnClinic.Location = New System.Drawing.Point(29, 22)
        Me.rbtnClinic.Name = "rbtnClinic"
        Me.rbtnClinic.Size = New System.Drawing.Size(72, 16)
        Me.rbtnClinic.TabIndex = 0
        Me.rbtnClinic.TabStop = True
        Me.rbtnClinic.Text = "Clinic"
        '
        'btnBack
        '
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBack.Location = New System.Drawing.Point(271, 368)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 7
        Me.btnBack.Tag = "Back"
        Me.btnBack.Text = "< &Back"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(440, 368)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Tag = "Cancel"
        Me.btnCancel.Text = "Cancel"
        '
        'btnNextFinish
        '
        Me.btnNextFinish.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNextFinish.Location = New System.Drawing.Point(352, 368)
        Me.btnNextFinish.Name = "btnNextFinish"
        Me.btnNextFinish.Size = New System.Drawing.Size(75, 23)
        Me.btnNextFinish.TabIndex = 8
        Me.btnNextFinish.Tag = "Next"
        Me.btnNextFinish.Text = "&Next >"
        '
        'chkPrintOrder
        '
        Me.chkPrintOrder.BackColor = System.Drawing.Color.Transparent
        Me.chkPrintOrder.Location = New System.Drawing.Point(13, 367)
        Me.chkPrintOrder.Name = "chkPrintOrder"
        Me.chkPrintOrder.Size = New System.Drawing.Size(88, 24)
        Me.chkPrintOrder.TabIndex = 5
        Me.chkPrintOrder.Tag = "Print Order"
        Me.chkPrintOrder.Text = "Print Order"
        Me.chkPrintOrder.UseVisualStyleBackColor = False
        '
        'chkPrintReceipt
        '
        Me.chkPrintReceipt.BackColor = System.Drawing.Color.Transparent
        Me.chkPrintReceipt.Location = New System.Drawing.Point(120, 367)
        Me.chkPrintReceipt.Name = "chkPrintReceipt"
        Me.chkPrintReceipt.Size = New System.Drawing.Size(88, 24)
        Me.chkPrintReceipt.TabIndex = 6
        Me.chkPrintReceipt.Tag = "Print Receipt"
        Me.chkPrintReceipt.Text = "Print Receipt"
        Me.chkPrintReceipt.UseVisualStyleBackColor = False
        '
        'chkDirectShip
        '
        Me.chkDirectShip.BackColor = System.Drawing.Color.Transparent
        Me.chkDirectShip.Location = New System.Drawing.Point(181, 10)
        Me.chkDirectShip.Name = "chkDirectShip"
        Me.chkDirectShip.Size = New System.Drawing.Size(133, 24)
        Me.chkDirectShip.TabIndex = 0
        Me.chkDirectShip.Tag = "Direct Ship this Item"
        Me.chkDirectShip.Text = "Direct Ship this Item"
        Me.chkDirectShip.UseVisualStyleBackColor = False
        '
        'grpShipToAddress
        '
        Me.grpShipToAddress.Controls.Add(Me.txtCity)
        Me.grpShipToAddress.Controls.Add(Me.umeZip)
        Me.grpShipToAddress.Controls.Add(Me.umeState)
        Me.grpShipToAddress.Controls.Add(Me.txtAddress)
        Me.grpShipToAddress.Controls.Add(Me.lblZIPCaption)
        Me.grpShipToAddress.Controls.Add(Me.lblStateCaption)
        Me.grpShipToAddress.Controls.Add(Me.lblCityCaption)
        Me.grpShipToAddress.Controls.Add(Me.lblAddressCaption)
        Me.grpShipToAddress.Location = New System.Drawing.Point(154, 100)
        Me.grpShipToAddress.Name = "grpShipToAddress"
        Me.grpShipToAddress.Size = New System.Drawing.Size(361, 104)
        Me.grpShipToAddress.TabIndex = 3
        Me.grpShipToAddress.TabStop = False
        Me.grpShipToAddress.Text = "Ship to Address"
        '
        'txtCity
        '
        Me.txtCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCity.Location = New System.Drawing.Point(86, 45)
        Me.txtCity.MaxLength = 20
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(269, 20)
        Me.txtCity.TabIndex = 1
        Me.txtCity.Tag = "City"
        '
        'umeZip
        '
        Me.umeZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.umeZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.umeZip.InputMask = "#####-9999"
        Me.umeZip.Location = New System.Drawing.Point(181, 70)
        Me.umeZip.Name = "umeZip"
        Me.umeZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeZip.Size = New System.Drawing.Size(174, 20)
        Me.umeZip.TabIndex = 3
        Me.umeZip.Tag = "Zip"
        Me.umeZip.Text = "-"
        '
        'umeState
        '
        Me.umeState.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.umeState.InputMask = ">AA"
        Me.umeState.Location = New System.Drawing.Point(86, 70)
        Me.umeState.Name = "umeState"
        Me.umeState.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeState.Size = New System.Drawing.Size(32, 20)
        Me.umeState.TabIndex = 2
        Me.umeState.Tag = "State"
        '
        'txtAddress
        '
        Me.txtAddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddress.Location = New System.Drawing.Point(86, 20)
        Me.txtAddress.MaxLength = 50
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(269, 20)
        Me.txtAddress.TabIndex = 0
        Me.txtAddress.Tag = "Address"
        '
        'lblZIPCaption
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.lblZIPCaption.Appearance = Appearance9
        Me.lblZIPCaption.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblZIPCaption.Location = New System.Drawing.Point(141, 73)
        Me.lblZIPCaption.Name = "lblZIPCaption"
        Me.lblZIPCaption.Size = New System.Drawing.Size(34, 18)
        Me.lblZIPCaption.TabIndex = 7
        Me.lblZIPCaption.Text = "ZIP"
        '
        'lblStateCaption
        '
        Appearance10.TextHAlignAsString = "Right"
        Me.lblStateCaption.Appearance = Appearance10
        Me.lblStateCaption.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStateCaption.Location = New System.Drawing.Point(27, 73)
        Me.lblStateCaption.Name = "lblStateCaption"
        Me.lblStateCaption.Size = New System.Drawing.Size(53, 18)
        Me.lblStateCaption.TabIndex = 6
        Me.lblStateCaption.Text = "State"
        '
        'lblCityCaption
        '
        Appearance11.TextHAlignAsString = "Right"
        Me.lblCityCaption.Appearance = Appearance11
        Me.lblCityCaption.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCityCaption.Location = New System.Drawing.Point(27, 48)
        Me.lblCityCaption.Name = "lblCityCaption"
        Me.lblCityCaption.Size = New System.Drawing.Size(53, 18)
        Me.lblCityCaption.TabIndex = 5
        Me.lblCityCaption.Text = "City"
        '
        'lblAddressCaption
        '
        Appearance12.TextHAlignAsString = "Right"
        Me.lblAddressCaption.Appearance = Appearance12
        Me.lblAddressCaption.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAddressCaption.Location = New System.Drawing.Point(27, 23)
        Me.lblAddressCaption.Name = "lblAddressCaption"
        Me.lblAddressCaption.Size = New System.Drawing.Size(53, 18)
        Me.lblAddressCaption.TabIndex = 4
        Me.lblAddressCaption.Text = "Address"
        '
        'HelpProvider1
        '
        '
        'frmDirectShippedItems
        '
        Me.AcceptButton = Me.btnNextFinish
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(524, 402)
        Me.Controls.Add(Me.grpShipToAddress)
        Me.Controls.Add(Me.chkDirectShip)
        Me.Controls.Add(Me.chkPrintReceipt)
        Me.Controls.Add(Me.chkPrintOrder)
        Me.Controls.Add(Me.grpOrder)
        Me.Controls.Add(Me.grpParticipant)
        Me.Controls.Add(Me.grpShipTo)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnNextFinish)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDirectShippedItems"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Direct Shipped Benefit Items"
        Me.grpOrder.ResumeLayout(False)
        Me.grpParticipant.ResumeLayout(False)
        Me.grpShipTo.ResumeLayout(False)
        Me.grpShipToAddress.ResumeLayout(False)
        Me.grpShipToAddress.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents lbCategoriesOver As System.Windows.Forms.ListBox
    Friend WithEvents lblEffectiveDateDisabled As System.Windows.Forms.Label
    Friend WithEvents grpOrder As System.Windows.Forms.GroupBox
    Friend WithEvents lblFormulaCaption As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFormula As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBenefitPeriod As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblQuantityCaption As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBenefitPeriodCaption As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grpParticipant As System.Windows.Forms.GroupBox
    Friend WithEvents lblName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblStateWicID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNameCaption As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblStateWICIDCaption As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grpShipTo As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnInStock As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnParticipant As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnClinic As System.Windows.Forms.RadioButton
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnNextFinish As System.Windows.Forms.Button
    Friend WithEvents lblQuantity As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkPrintOrder As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintReceipt As System.Windows.Forms.CheckBox
    Friend WithEvents chkDirectShip As System.Windows.Forms.CheckBox
    Friend WithEvents grpShipToAddress As System.Windows.Forms.GroupBox
    Friend WithEvents lblStateCaption As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCityCaption As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAddressCaption As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblZIPCaption As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents umeZip As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeState As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
