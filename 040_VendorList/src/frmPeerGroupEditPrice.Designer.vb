<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPeerGroupEditPrice
#Region " Windows Form Designer generated code "

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lblFoodItemDescriptionValue = New System.Windows.Forms.Label
        Me.lblFoodItemDescriptionText = New System.Windows.Forms.Label
        Me.lblAveragePriceValue = New System.Windows.Forms.Label
        Me.lblAveragePriceText = New System.Windows.Forms.Label
        Me.lblOverrideAmount = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.umeOverrideAmount = New WIC.Windows.Common.UltraMaskedEditControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblFoodItemDescriptionValue
        '
        Me.lblFoodItemDescriptionValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFoodItemDescriptionValue.Location = New System.Drawing.Point(128, 12)
        Me.lblFoodItemDescriptionValue.Name = "lblFoodItemDescriptionValue"
        Me.lblFoodItemDescriptionValue.Size = New System.Drawing.Size(488, 23)
        Me.lblFoodItemDescriptionValue.TabIndex = 1
        Me.lblFoodItemDescriptionValue.Text = "6 PACK (6 OZ) CANS WIC JUICE"
        Me.lblFoodItemDescriptionValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFoodItemDescriptionText
        '
        Me.lblFoodItemDescriptionText.Location = New System.Drawing.Point(8, 12)
        Me.lblFoodItemDescriptionText.Name = "lblFoodItemDescriptionText"
        Me.lblFoodItemDescriptionText.Size = New System.Drawing.Size(116, 23)
        Me.lblFoodItemDescriptionText.TabIndex = 0
        Me.lblFoodItemDescriptionText.Text = "Food Item Description"
        Me.lblFoodItemDescriptionText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAveragePriceValue
        '
        Me.lblAveragePriceValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAveragePriceValue.Location = New System.Drawing.Point(128, 36)
        Me.lblAveragePriceValue.Name = "lblAveragePriceValue"
        Me.lblAveragePriceValue.Size = New System.Drawing.Size(52, 23)
        Me.lblAveragePriceValue.TabIndex = 3
        Me.lblAveragePriceValue.Text = " $   2.99"
        Me.lblAveragePriceValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAveragePriceText
        '
        Me.lblAveragePriceText.Location = New System.Drawing.Point(8, 36)
        Me.lblAveragePriceText.Name = "lblAveragePriceText"
        Me.lblAveragePriceText.Size = New System.Drawing.Size(116, 23)
        Me.lblAveragePriceText.TabIndex = 2
        Me.lblAveragePriceText.Text = "Average Price"
        Me.lblAveragePriceText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOverrideAmount
        '
        Me.lblOverrideAmount.Location = New System.Drawing.Point(8, 60)
        Me.lblOverrideAmount.Name = "lblOverrideAmount"
        Me.lblOverrideAmount.Size = New System.Drawing.Size(116, 23)
        Me.lblOverrideAmount.TabIndex = 4
        Me.lblOverrideAmount.Text = "Override Amount"
        Me.lblOverrideAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(540, 96)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(460, 96)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'umeOverrideAmount
        '
        Me.umeOverrideAmount.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Currency
        Me.umeOverrideAmount.InputMask = "$999.99"
        Me.umeOverrideAmount.Location = New System.Drawing.Point(126, 62)
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
        Me.umeOverrideAmount.MaskLiteralsAppearance = Appearance1
        Me.umeOverrideAmount.Name = "umeOverrideAmount"
        Me.umeOverrideAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeOverrideAmount.Size = New System.Drawing.Size(54, 20)
        Me.umeOverrideAmount.TabIndex = 5
        Me.umeOverrideAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeOverrideAmount.Tag = "OverrideAmount"
        '
        'frmPeerGroupEditPrice
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(624, 125)
        Me.Controls.Add(Me.umeOverrideAmount)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblOverrideAmount)
        Me.Controls.Add(Me.lblAveragePriceValue)
        Me.Controls.Add(Me.lblAveragePriceText)
        Me.Controls.Add(Me.lblFoodItemDescriptionValue)
        Me.Controls.Add(Me.lblFoodItemDescriptionText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Price_Edit_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPeerGroupEditPrice"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Price Edit"
        Me.ResumeLayout(False)

    End Sub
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

#End Region

    Friend WithEvents lblOverrideAmount As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblFoodItemDescriptionValue As System.Windows.Forms.Label
    Friend WithEvents lblFoodItemDescriptionText As System.Windows.Forms.Label
    Friend WithEvents lblAveragePriceValue As System.Windows.Forms.Label
    Friend WithEvents lblAveragePriceText As System.Windows.Forms.Label
    Friend WithEvents umeOverrideAmount As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
