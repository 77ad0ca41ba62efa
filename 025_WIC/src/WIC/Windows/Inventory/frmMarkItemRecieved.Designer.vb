Namespace WIC.Windows.Inventory
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMarkItemRecieved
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
    Friend WithEvents lblPackage As System.Windows.Forms.Label
    Friend WithEvents lblDateReceived As System.Windows.Forms.Label
    Friend WithEvents uccDateReceived As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblPriorQtyReceived As System.Windows.Forms.Label
    Friend WithEvents lblQtyOrdered As System.Windows.Forms.Label
    Friend WithEvents lblQtyReceived As System.Windows.Forms.Label
    Friend WithEvents lblBalanceRemaining As System.Windows.Forms.Label
    Friend WithEvents lblDisposition As System.Windows.Forms.Label
    Friend WithEvents cboDisposition As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkFoodFunds As System.Windows.Forms.CheckBox
    Friend WithEvents lblProductValue As System.Windows.Forms.Label
    Friend WithEvents lblPackageValue As System.Windows.Forms.Label
    Friend WithEvents lblQtyOrderedValue As System.Windows.Forms.Label
    Friend WithEvents lblPriorQtyReceivedValue As System.Windows.Forms.Label
    Friend WithEvents lblBalRemainingValue As System.Windows.Forms.Label
    Friend WithEvents umeQtyReceived As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMarkItemRecieved))
        Dim appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lblProduct = New System.Windows.Forms.Label
        Me.lblPackage = New System.Windows.Forms.Label
        Me.lblProductValue = New System.Windows.Forms.Label
        Me.lblPackageValue = New System.Windows.Forms.Label
        Me.lblDateReceived = New System.Windows.Forms.Label
        Me.uccDateReceived = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblPriorQtyReceived = New System.Windows.Forms.Label
        Me.lblQtyOrdered = New System.Windows.Forms.Label
        Me.lblQtyOrderedValue = New System.Windows.Forms.Label
        Me.lblPriorQtyReceivedValue = New System.Windows.Forms.Label
        Me.lblQtyReceived = New System.Windows.Forms.Label
        Me.lblBalanceRemaining = New System.Windows.Forms.Label
        Me.lblBalRemainingValue = New System.Windows.Forms.Label
        Me.lblDisposition = New System.Windows.Forms.Label
        Me.cboDisposition = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.umeQtyReceived = New WIC.Windows.Common.UltraMaskedEditControl
        Me.chkFoodFunds = New System.Windows.Forms.CheckBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccDateReceived, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblProduct.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblProduct.Location = New System.Drawing.Point(85, 16)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(43, 16)
        Me.lblProduct.TabIndex = 0
        Me.lblProduct.Text = "Product"
        Me.lblProduct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPackage
        '
        Me.lblPackage.AutoSize = True
        Me.lblPackage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPackage.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPackage.Location = New System.Drawing.Point(71, 40)
        Me.lblPackage.Name = "lblPackage"
        Me.lblPackage.Size = New System.Drawing.Size(57, 16)
        Me.lblPackage.TabIndex = 2
        Me.lblPackage.Text = "Packaging"
        Me.lblPackage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProductValue
        '
        Me.lblProductValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblProductValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblProductValue.Location = New System.Drawing.Point(140, 16)
        Me.lblProductValue.Name = "lblProductValue"
        Me.lblProductValue.Size = New System.Drawing.Size(376, 16)
        Me.lblProductValue.TabIndex = 1
        '
        'lblPackageValue
        '
        Me.lblPackageValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPackageValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPackageValue.Location = New System.Drawing.Point(140, 40)
        Me.lblPackageValue.Name = "lblPackageValue"
        Me.lblPackageValue.Size = New System.Drawing.Size(376, 16)
        Me.lblPackageValue.TabIndex = 3
        '
        'lblDateReceived
        '
        Me.lblDateReceived.AutoSize = True
        Me.lblDateReceived.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDateReceived.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateReceived.Location = New System.Drawing.Point(50, 88)
        Me.lblDateReceived.Name = "lblDateReceived"
        Me.lblDateReceived.Size = New System.Drawing.Size(78, 16)
        Me.lblDateReceived.TabIndex = 4
        Me.lblDateReceived.Text = "Date Received"
        Me.lblDateReceived.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccDateReceived
        '
        Me.uccDateReceived.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateReceived.DateButtons.Add(DateButton1)
        Me.uccDateReceived.Location = New System.Drawing.Point(140, 84)
        Me.uccDateReceived.Name = "uccDateReceived"
        Me.uccDateReceived.NonAutoSizeHeight = 23
        Me.uccDateReceived.NullDateLabel = ""
        Me.uccDateReceived.Size = New System.Drawing.Size(96, 21)
        Me.uccDateReceived.TabIndex = 5
        Me.uccDateReceived.Tag = "Date Received"
        Me.uccDateReceived.Value = resources.GetObject("uccDateReceived.Value")
        '
        'lblPriorQtyReceived
        '
        Me.lblPriorQtyReceived.AutoSize = True
        Me.lblPriorQtyReceived.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPriorQtyReceived.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPriorQtyReceived.Location = New System.Drawing.Point(4, 140)
        Me.lblPriorQtyReceived.Name = "lblPriorQtyReceived"
        Me.lblPriorQtyReceived.Size = New System.Drawing.Size(124, 16)
        Me.lblPriorQtyReceived.TabIndex = 8
        Me.lblPriorQtyReceived.Text = "Prior Quantity Received"
        Me.lblPriorQtyReceived.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblQtyOrdered
        '
        Me.lblQtyOrdered.AutoSize = True
        Me.lblQtyOrdered.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblQtyOrdered.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblQtyOrdered.Location = New System.Drawing.Point(37, 116)
        Me.lblQtyOrdered.Name = "lblQtyOrdered"
        Me.lblQtyOrdered.Size = New System.Drawing.Size(91, 16)
        Me.lblQtyOrdered.TabIndex = 6
        Me.lblQtyOrdered.Text = "Quantity Ordered"
        Me.lblQtyOrdered.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblQtyOrderedValue
        '
        Me.lblQtyOrderedValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblQtyOrderedValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblQtyOrderedValue.Location = New System.Drawing.Point(140, 116)
        Me.lblQtyOrderedValue.Name = "lblQtyOrderedValue"
        Me.lblQtyOrderedValue.Size = New System.Drawing.Size(96, 16)
        Me.lblQtyOrderedValue.TabIndex = 7
        Me.lblQtyOrderedValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPriorQtyReceivedValue
        '
        Me.lblPriorQtyReceivedValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPriorQtyReceivedValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPriorQtyReceivedValue.Location = New System.Drawing.Point(140, 140)
        Me.lblPriorQtyReceivedValue.Name = "lblPriorQtyReceivedValue"
        Me.lblPriorQtyReceivedValue.Size = New System.Drawing.Size(96, 16)
        Me.lblPriorQtyReceivedValue.TabIndex = 9
        Me.lblPriorQtyReceivedValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblQtyReceived
        '
        Me.lblQtyReceived.AutoSize = True
        Me.lblQtyReceived.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblQtyReceived.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblQtyReceived.Location = New System.Drawing.Point(31, 168)
        Me.lblQtyReceived.Name = "lblQtyReceived"
        Me.lblQtyReceived.Size = New System.Drawing.Size(97, 16)
        Me.lblQtyReceived.TabIndex = 10
        Me.lblQtyReceived.Text = "Quantity Received"
        Me.lblQtyReceived.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBalanceRemaining
        '
        Me.lblBalanceRemaining.AutoSize = True
        Me.lblBalanceRemaining.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblBalanceRemaining.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblBalanceRemaining.Location = New System.Drawing.Point(26, 192)
        Me.lblBalanceRemaining.Name = "lblBalanceRemaining"
        Me.lblBalanceRemaining.Size = New System.Drawing.Size(102, 16)
        Me.lblBalanceRemaining.TabIndex = 12
        Me.lblBalanceRemaining.Text = "Balance Remaining"
        Me.lblBalanceRemaining.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBalRemainingValue
        '
        Me.lblBalRemainingValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblBalRemainingValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblBalRemainingValue.Location = New System.Drawing.Point(140, 192)
        Me.lblBalRemainingValue.Name = "lblBalRemainingValue"
        Me.lblBalRemainingValue.Size = New System.Drawing.Size(96, 16)
        Me.lblBalRemainingValue.TabIndex = 13
        Me.lblBalRemainingValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDisposition
        '
        Me.lblDisposition.AutoSize = True
        Me.lblDisposition.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDisposition.Location = New System.Drawing.Point(68, 240)
        Me.lblDisposition.Name = "lblDisposition"
        Me.lblDisposition.Size = New System.Drawing.Size(60, 16)
        Me.lblDisposition.TabIndex = 14
        Me.lblDisposition.Text = "Disposition"
        Me.lblDisposition.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDisposition
        '
        Me.cboDisposition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDisposition.Location = New System.Drawing.Point(136, 236)
        Me.cboDisposition.Name = "cboDisposition"
        Me.cboDisposition.Size = New System.Drawing.Size(100, 21)
        Me.cboDisposition.TabIndex = 15
        Me.cboDisposition.Tag = "Disposition"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(360, 308)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 17
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(448, 308)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "Cancel"
        '
        'umeQtyReceived
        '
        appearance1.TextHAlignAsString = "Right"
        Me.umeQtyReceived.Appearance = appearance1
        Me.umeQtyReceived.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Number
        Me.umeQtyReceived.InputMask = "nnnnnnnnn"
        Me.umeQtyReceived.Location = New System.Drawing.Point(137, 164)
        Me.umeQtyReceived.MaxValue = 999999999
        Me.umeQtyReceived.MinValue = 0
        Me.umeQtyReceived.Name = "umeQtyReceived"
        Me.umeQtyReceived.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeQtyReceived.Size = New System.Drawing.Size(99, 20)
        Me.umeQtyReceived.TabIndex = 11
        Me.umeQtyReceived.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeQtyReceived.Tag = "Quantity"
        '
        'chkFoodFunds
        '
        Me.chkFoodFunds.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkFoodFunds.Location = New System.Drawing.Point(88, 272)
        Me.chkFoodFunds.Name = "chkFoodFunds"
        Me.chkFoodFunds.Size = New System.Drawing.Size(152, 24)
        Me.chkFoodFunds.TabIndex = 16
        Me.chkFoodFunds.Tag = "FoodFunds"
        Me.chkFoodFunds.Text = "Purchased with food funds"
        '
        'frmMarkItemRecieved
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(536, 340)
        Me.Controls.Add(Me.chkFoodFunds)
        Me.Controls.Add(Me.umeQtyReceived)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboDisposition)
        Me.Controls.Add(Me.lblDisposition)
        Me.Controls.Add(Me.lblBalanceRemaining)
        Me.Controls.Add(Me.lblQtyReceived)
        Me.Controls.Add(Me.lblQtyOrdered)
        Me.Controls.Add(Me.lblPriorQtyReceived)
        Me.Controls.Add(Me.lblDateReceived)
        Me.Controls.Add(Me.lblPackage)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.lblBalRemainingValue)
        Me.Controls.Add(Me.lblPriorQtyReceivedValue)
        Me.Controls.Add(Me.lblQtyOrderedValue)
        Me.Controls.Add(Me.uccDateReceived)
        Me.Controls.Add(Me.lblPackageValue)
        Me.Controls.Add(Me.lblProductValue)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "SO\Mark_Item_Received_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMarkItemRecieved"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmMarkItemRecieved"
        CType(Me.uccDateReceived, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
