Partial Class frmUpdateFoodPackageItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblTotalMilkQuantity As System.Windows.Forms.Label
    Friend WithEvents lblFoodPackageItemId As System.Windows.Forms.Label
    Friend WithEvents txtFoodPackageItem As System.Windows.Forms.TextBox
    Friend WithEvents lblDefaultFoodPackageID As System.Windows.Forms.Label
    Friend WithEvents cboDefaultFoodPackage As System.Windows.Forms.ComboBox
    Friend WithEvents cboPrescription As System.Windows.Forms.ComboBox
    Friend WithEvents umeQuantity As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblPrescription As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim UltraWinMaskedEdit1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.cboPrescription = New System.Windows.Forms.ComboBox
        Me.txtFoodPackageItem = New System.Windows.Forms.TextBox
        Me.lblPrescription = New System.Windows.Forms.Label
        Me.lblFoodPackageItemId = New System.Windows.Forms.Label
        Me.lblDefaultFoodPackageID = New System.Windows.Forms.Label
        Me.lblTotalMilkQuantity = New System.Windows.Forms.Label
        Me.cboDefaultFoodPackage = New System.Windows.Forms.ComboBox
        Me.umeQuantity = New WIC.Windows.Common.UltraMaskedEditControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(520, 121)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(439, 121)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'cboPrescription
        '
        Me.cboPrescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPrescription.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrescription.ItemHeight = 14
        Me.cboPrescription.Location = New System.Drawing.Point(191, 64)
        Me.cboPrescription.Name = "cboPrescription"
        Me.cboPrescription.Size = New System.Drawing.Size(392, 21)
        Me.cboPrescription.TabIndex = 5
        Me.cboPrescription.Tag = " PrescriptionId"
        '
        'txtFoodPackageItem
        '
        Me.txtFoodPackageItem.Enabled = False
        Me.txtFoodPackageItem.Location = New System.Drawing.Point(191, 40)
        Me.txtFoodPackageItem.MaxLength = 30
        Me.txtFoodPackageItem.Name = "txtFoodPackageItem"
        Me.txtFoodPackageItem.Size = New System.Drawing.Size(44, 20)
        Me.txtFoodPackageItem.TabIndex = 3
        Me.txtFoodPackageItem.Tag = "Description"
        '
        'lblPrescription
        '
        Me.lblPrescription.Location = New System.Drawing.Point(4, 64)
        Me.lblPrescription.Name = "lblPrescription"
        Me.lblPrescription.Size = New System.Drawing.Size(184, 20)
        Me.lblPrescription.TabIndex = 4
        Me.lblPrescription.Text = "Food Item"
        Me.lblPrescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFoodPackageItemId
        '
        Me.lblFoodPackageItemId.Location = New System.Drawing.Point(4, 40)
        Me.lblFoodPackageItemId.Name = "lblFoodPackageItemId"
        Me.lblFoodPackageItemId.Size = New System.Drawing.Size(184, 20)
        Me.lblFoodPackageItemId.TabIndex = 2
        Me.lblFoodPackageItemId.Text = "Default Food Package Item ID"
        Me.lblFoodPackageItemId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDefaultFoodPackageID
        '
        Me.lblDefaultFoodPackageID.Location = New System.Drawing.Point(4, 14)
        Me.lblDefaultFoodPackageID.Name = "lblDefaultFoodPackageID"
        Me.lblDefaultFoodPackageID.Size = New System.Drawing.Size(184, 20)
        Me.lblDefaultFoodPackageID.TabIndex = 0
        Me.lblDefaultFoodPackageID.Text = "Default Food Package ID"
        Me.lblDefaultFoodPackageID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalMilkQuantity
        '
        Me.lblTotalMilkQuantity.Location = New System.Drawing.Point(4, 92)
        Me.lblTotalMilkQuantity.Name = "lblTotalMilkQuantity"
        Me.lblTotalMilkQuantity.Size = New System.Drawing.Size(184, 20)
        Me.lblTotalMilkQuantity.TabIndex = 6
        Me.lblTotalMilkQuantity.Text = "Quantity"
        Me.lblTotalMilkQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDefaultFoodPackage
        '
        Me.cboDefaultFoodPackage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDefaultFoodPackage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDefaultFoodPackage.Enabled = False
        Me.cboDefaultFoodPackage.ItemHeight = 14
        Me.cboDefaultFoodPackage.Location = New System.Drawing.Point(191, 14)
        Me.cboDefaultFoodPackage.Name = "cboDefaultFoodPackage"
        Me.cboDefaultFoodPackage.Size = New System.Drawing.Size(359, 21)
        Me.cboDefaultFoodPackage.TabIndex = 1
        Me.cboDefaultFoodPackage.Tag = "WicStatus"
        '
        'umeQuantity
        '
        UltraWinMaskedEdit1.TextHAlignAsString = "Right"
        Me.umeQuantity.Appearance = UltraWinMaskedEdit1
        Me.umeQuantity.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.umeQuantity.FormatString = "###0.##"
        Me.umeQuantity.InputMask = "nnnn.nn"
        Me.umeQuantity.Location = New System.Drawing.Point(191, 92)
        Me.umeQuantity.Name = "umeQuantity"
        Me.umeQuantity.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeQuantity.Size = New System.Drawing.Size(52, 20)
        Me.umeQuantity.TabIndex = 7
        Me.umeQuantity.TabNavigation = CType(0, Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation)
        Me.umeQuantity.Tag = "Quantity"
        '
        'frmUpdateFoodPackageItem
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(608, 152)
        Me.Controls.Add(Me.umeQuantity)
        Me.Controls.Add(Me.cboDefaultFoodPackage)
        Me.Controls.Add(Me.lblPrescription)
        Me.Controls.Add(Me.lblFoodPackageItemId)
        Me.Controls.Add(Me.lblDefaultFoodPackageID)
        Me.Controls.Add(Me.lblTotalMilkQuantity)
        Me.Controls.Add(Me.txtFoodPackageItem)
        Me.Controls.Add(Me.cboPrescription)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Default_Food_Package_Item_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateFoodPackageItem"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
