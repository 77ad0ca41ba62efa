<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlComplianceBuyCheckReturndDetail
    Inherits AppWizUserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlComplianceBuyCheckReturndDetail))
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.dgvViolations = New System.Windows.Forms.DataGridView
        Me.lblDeliverySystemType = New System.Windows.Forms.Label
        Me.cboDeliverySystemType = New System.Windows.Forms.ComboBox
        Me.umeCheckNumber = New WIC.Windows.Common.UltraMaskedEditControl
        Me.uccBankDate = New WIC.Windows.Common.CalendarControl
        Me.uccUsedDate = New WIC.Windows.Common.CalendarControl
        Me.lblAmountOverUnder = New System.Windows.Forms.Label
        Me.lblScannerAmount = New System.Windows.Forms.Label
        Me.lblPurchaseAmount = New System.Windows.Forms.Label
        Me.lblShelfAmount = New System.Windows.Forms.Label
        Me.lblRedeemedAmount = New System.Windows.Forms.Label
        Me.lblBankDate = New System.Windows.Forms.Label
        Me.lblUsedDate = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblCheckNumber = New System.Windows.Forms.Label
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.unePurchaseAmount = New WIC.Windows.Common.UltraNumericEditorControl
        Me.uneRedeemedAmount = New WIC.Windows.Common.UltraNumericEditorControl
        Me.uneShelfAmount = New WIC.Windows.Common.UltraNumericEditorControl
        Me.uneScannerAmount = New WIC.Windows.Common.UltraNumericEditorControl
        Me.uneFinalAmount = New WIC.Windows.Common.UltraNumericEditorControl
        Me.cboFoodDisposition = New System.Windows.Forms.ComboBox
        Me.lblFoodDisposition = New System.Windows.Forms.Label
        Me.grpInvestigator = New System.Windows.Forms.GroupBox
        Me.cboInvestigator = New System.Windows.Forms.ComboBox
        Me.rbInternal = New System.Windows.Forms.RadioButton
        Me.rbOutsideSystem = New System.Windows.Forms.RadioButton
        Me.grpViolation = New System.Windows.Forms.GroupBox
        CType(Me.dgvViolations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccBankDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccUsedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.unePurchaseAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneRedeemedAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneShelfAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneScannerAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneFinalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInvestigator.SuspendLayout()
        Me.grpViolation.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvViolations
        '
        Me.dgvViolations.AllowUserToAddRows = False
        Me.dgvViolations.AllowUserToDeleteRows = False
        Me.dgvViolations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvViolations.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvViolations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvViolations.Location = New System.Drawing.Point(8, 16)
        Me.dgvViolations.Name = "dgvViolations"
        Me.dgvViolations.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvViolations.Size = New System.Drawing.Size(510, 140)
        Me.dgvViolations.StandardTab = True
        Me.dgvViolations.TabIndex = 24
        '
        'lblDeliverySystemType
        '
        Me.lblDeliverySystemType.Location = New System.Drawing.Point(8, 58)
        Me.lblDeliverySystemType.Name = "lblDeliverySystemType"
        Me.lblDeliverySystemType.Size = New System.Drawing.Size(116, 24)
        Me.lblDeliverySystemType.TabIndex = 4
        Me.lblDeliverySystemType.Text = "Delivery System Type"
        Me.lblDeliverySystemType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDeliverySystemType
        '
        Me.cboDeliverySystemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDeliverySystemType.Location = New System.Drawing.Point(128, 59)
        Me.cboDeliverySystemType.Name = "cboDeliverySystemType"
        Me.cboDeliverySystemType.Size = New System.Drawing.Size(152, 21)
        Me.cboDeliverySystemType.TabIndex = 5
        Me.cboDeliverySystemType.Tag = "DeliverySystemType1"
        '
        'umeCheckNumber
        '
        Me.umeCheckNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeCheckNumber.InputMask = "99999999"
        Me.umeCheckNumber.Location = New System.Drawing.Point(128, 12)
        Me.umeCheckNumber.Name = "umeCheckNumber"
        Me.umeCheckNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeCheckNumber.Size = New System.Drawing.Size(92, 20)
        Me.umeCheckNumber.TabIndex = 1
        Me.umeCheckNumber.Tag = "CheckNumber1"
        '
        'uccBankDate
        '
        Me.uccBankDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccBankDate.DateButtons.Add(DateButton3)
        Me.uccBankDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccBankDate.Location = New System.Drawing.Point(128, 113)
        Me.uccBankDate.Name = "uccBankDate"
        Me.uccBankDate.NonAutoSizeHeight = 23
        Me.uccBankDate.NullDateLabel = ""
        Me.uccBankDate.Size = New System.Drawing.Size(92, 21)
        Me.uccBankDate.TabIndex = 10
        Me.uccBankDate.Tag = "BankDate1"
        Me.uccBankDate.Value = resources.GetObject("uccBankDate.Value")
        '
        'uccUsedDate
        '
        Me.uccUsedDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccUsedDate.DateButtons.Add(DateButton2)
        Me.uccUsedDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccUsedDate.Location = New System.Drawing.Point(128, 86)
        Me.uccUsedDate.Name = "uccUsedDate"
        Me.uccUsedDate.NonAutoSizeHeight = 23
        Me.uccUsedDate.NullDateLabel = ""
        Me.uccUsedDate.Size = New System.Drawing.Size(92, 21)
        Me.uccUsedDate.TabIndex = 8
        Me.uccUsedDate.Tag = "UsedDate1"
        Me.uccUsedDate.Value = resources.GetObject("uccUsedDate.Value")
        '
        'lblAmountOverUnder
        '
        Me.lblAmountOverUnder.Location = New System.Drawing.Point(20, 235)
        Me.lblAmountOverUnder.Name = "lblAmountOverUnder"
        Me.lblAmountOverUnder.Size = New System.Drawing.Size(104, 24)
        Me.lblAmountOverUnder.TabIndex = 19
        Me.lblAmountOverUnder.Text = "Amount (+/-)"
        Me.lblAmountOverUnder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblScannerAmount
        '
        Me.lblScannerAmount.Location = New System.Drawing.Point(20, 211)
        Me.lblScannerAmount.Name = "lblScannerAmount"
        Me.lblScannerAmount.Size = New System.Drawing.Size(104, 24)
        Me.lblScannerAmount.TabIndex = 17
        Me.lblScannerAmount.Text = "Scanner Amount"
        Me.lblScannerAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPurchaseAmount
        '
        Me.lblPurchaseAmount.Location = New System.Drawing.Point(20, 187)
        Me.lblPurchaseAmount.Name = "lblPurchaseAmount"
        Me.lblPurchaseAmount.Size = New System.Drawing.Size(104, 24)
        Me.lblPurchaseAmount.TabIndex = 15
        Me.lblPurchaseAmount.Text = "Purchase Amount"
        Me.lblPurchaseAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblShelfAmount
        '
        Me.lblShelfAmount.Location = New System.Drawing.Point(20, 163)
        Me.lblShelfAmount.Name = "lblShelfAmount"
        Me.lblShelfAmount.Size = New System.Drawing.Size(104, 24)
        Me.lblShelfAmount.TabIndex = 13
        Me.lblShelfAmount.Text = "Shelf Amount"
        Me.lblShelfAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRedeemedAmount
        '
        Me.lblRedeemedAmount.Location = New System.Drawing.Point(20, 139)
        Me.lblRedeemedAmount.Name = "lblRedeemedAmount"
        Me.lblRedeemedAmount.Size = New System.Drawing.Size(104, 24)
        Me.lblRedeemedAmount.TabIndex = 11
        Me.lblRedeemedAmount.Text = "Redeemed Amount"
        Me.lblRedeemedAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBankDate
        '
        Me.lblBankDate.Location = New System.Drawing.Point(20, 112)
        Me.lblBankDate.Name = "lblBankDate"
        Me.lblBankDate.Size = New System.Drawing.Size(104, 24)
        Me.lblBankDate.TabIndex = 9
        Me.lblBankDate.Text = "Bank Date"
        Me.lblBankDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUsedDate
        '
        Me.lblUsedDate.Location = New System.Drawing.Point(20, 85)
        Me.lblUsedDate.Name = "lblUsedDate"
        Me.lblUsedDate.Size = New System.Drawing.Size(104, 24)
        Me.lblUsedDate.TabIndex = 7
        Me.lblUsedDate.Text = "Used Date"
        Me.lblUsedDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(20, 34)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(104, 24)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCheckNumber
        '
        Me.lblCheckNumber.Location = New System.Drawing.Point(20, 10)
        Me.lblCheckNumber.Name = "lblCheckNumber"
        Me.lblCheckNumber.Size = New System.Drawing.Size(104, 24)
        Me.lblCheckNumber.TabIndex = 0
        Me.lblCheckNumber.Text = "Benefit Number"
        Me.lblCheckNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Location = New System.Drawing.Point(128, 35)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(291, 21)
        Me.cboStatus.TabIndex = 3
        Me.cboStatus.Tag = "Status1"
        '
        'unePurchaseAmount
        '
        Me.unePurchaseAmount.Location = New System.Drawing.Point(128, 188)
        Me.unePurchaseAmount.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.unePurchaseAmount.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.unePurchaseAmount.MaskInput = "$nnn,nnn,nnn.nn"
        Me.unePurchaseAmount.MaxValue = 999999999.99
        Me.unePurchaseAmount.MinValue = -999999999.99
        Me.unePurchaseAmount.Name = "unePurchaseAmount"
        Me.unePurchaseAmount.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.unePurchaseAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePurchaseAmount.Size = New System.Drawing.Size(104, 21)
        Me.unePurchaseAmount.TabIndex = 16
        Me.unePurchaseAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePurchaseAmount.Tag = ""
        '
        'uneRedeemedAmount
        '
        Me.uneRedeemedAmount.Location = New System.Drawing.Point(128, 140)
        Me.uneRedeemedAmount.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.uneRedeemedAmount.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.uneRedeemedAmount.MaskInput = "$nnn,nnn,nnn.nn"
        Me.uneRedeemedAmount.MaxValue = 999999999.99
        Me.uneRedeemedAmount.MinValue = -999999999.99
        Me.uneRedeemedAmount.Name = "uneRedeemedAmount"
        Me.uneRedeemedAmount.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.uneRedeemedAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneRedeemedAmount.Size = New System.Drawing.Size(104, 21)
        Me.uneRedeemedAmount.TabIndex = 12
        Me.uneRedeemedAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneRedeemedAmount.Tag = ""
        '
        'uneShelfAmount
        '
        Me.uneShelfAmount.Location = New System.Drawing.Point(128, 164)
        Me.uneShelfAmount.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.uneShelfAmount.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.uneShelfAmount.MaskInput = "$nnn,nnn,nnn.nn"
        Me.uneShelfAmount.MaxValue = 999999999.99
        Me.uneShelfAmount.MinValue = -999999999.99
        Me.uneShelfAmount.Name = "uneShelfAmount"
        Me.uneShelfAmount.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.uneShelfAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneShelfAmount.Size = New System.Drawing.Size(104, 21)
        Me.uneShelfAmount.TabIndex = 14
        Me.uneShelfAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneShelfAmount.Tag = ""
        '
        'uneScannerAmount
        '
        Me.uneScannerAmount.Location = New System.Drawing.Point(128, 212)
        Me.uneScannerAmount.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.uneScannerAmount.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.uneScannerAmount.MaskInput = "$nnn,nnn,nnn.nn"
        Me.uneScannerAmount.MaxValue = 999999999.99
        Me.uneScannerAmount.MinValue = -999999999.99
        Me.uneScannerAmount.Name = "uneScannerAmount"
        Me.uneScannerAmount.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.uneScannerAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneScannerAmount.Size = New System.Drawing.Size(104, 21)
        Me.uneScannerAmount.TabIndex = 18
        Me.uneScannerAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneScannerAmount.Tag = ""
        '
        'uneFinalAmount
        '
        Me.uneFinalAmount.Location = New System.Drawing.Point(128, 236)
        Me.uneFinalAmount.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.uneFinalAmount.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.uneFinalAmount.MaskInput = "$nnn,nnn,nnn.nn"
        Me.uneFinalAmount.MaxValue = 999999999.99
        Me.uneFinalAmount.MinValue = -999999999.99
        Me.uneFinalAmount.Name = "uneFinalAmount"
        Me.uneFinalAmount.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.uneFinalAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneFinalAmount.ReadOnly = True
        Me.uneFinalAmount.Size = New System.Drawing.Size(104, 21)
        Me.uneFinalAmount.TabIndex = 20
        Me.uneFinalAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneFinalAmount.TabStop = False
        Me.uneFinalAmount.Tag = ""
        '
        'cboFoodDisposition
        '
        Me.cboFoodDisposition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFoodDisposition.Location = New System.Drawing.Point(387, 235)
        Me.cboFoodDisposition.Name = "cboFoodDisposition"
        Me.cboFoodDisposition.Size = New System.Drawing.Size(150, 21)
        Me.cboFoodDisposition.TabIndex = 22
        Me.cboFoodDisposition.Tag = "FoodDisposition"
        '
        'lblFoodDisposition
        '
        Me.lblFoodDisposition.Location = New System.Drawing.Point(282, 233)
        Me.lblFoodDisposition.Name = "lblFoodDisposition"
        Me.lblFoodDisposition.Size = New System.Drawing.Size(99, 24)
        Me.lblFoodDisposition.TabIndex = 21
        Me.lblFoodDisposition.Text = "Food Disposition"
        Me.lblFoodDisposition.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpInvestigator
        '
        Me.grpInvestigator.Controls.Add(Me.cboInvestigator)
        Me.grpInvestigator.Controls.Add(Me.rbInternal)
        Me.grpInvestigator.Controls.Add(Me.rbOutsideSystem)
        Me.grpInvestigator.Location = New System.Drawing.Point(379, 62)
        Me.grpInvestigator.Name = "grpInvestigator"
        Me.grpInvestigator.Size = New System.Drawing.Size(170, 105)
        Me.grpInvestigator.TabIndex = 6
        Me.grpInvestigator.TabStop = False
        Me.grpInvestigator.Text = "Investigator"
        '
        'cboInvestigator
        '
        Me.cboInvestigator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInvestigator.Location = New System.Drawing.Point(7, 67)
        Me.cboInvestigator.Name = "cboInvestigator"
        Me.cboInvestigator.Size = New System.Drawing.Size(152, 21)
        Me.cboInvestigator.TabIndex = 2
        Me.cboInvestigator.Tag = "PerformedBy"
        '
        'rbInternal
        '
        Me.rbInternal.AutoSize = True
        Me.rbInternal.Location = New System.Drawing.Point(7, 44)
        Me.rbInternal.Name = "rbInternal"
        Me.rbInternal.Size = New System.Drawing.Size(60, 17)
        Me.rbInternal.TabIndex = 1
        Me.rbInternal.TabStop = True
        Me.rbInternal.Text = "Internal"
        Me.rbInternal.UseVisualStyleBackColor = True
        '
        'rbOutsideSystem
        '
        Me.rbOutsideSystem.AutoSize = True
        Me.rbOutsideSystem.Location = New System.Drawing.Point(7, 20)
        Me.rbOutsideSystem.Name = "rbOutsideSystem"
        Me.rbOutsideSystem.Size = New System.Drawing.Size(110, 17)
        Me.rbOutsideSystem.TabIndex = 0
        Me.rbOutsideSystem.TabStop = True
        Me.rbOutsideSystem.Text = "Outside of System"
        Me.rbOutsideSystem.UseVisualStyleBackColor = True
        '
        'grpViolation
        '
        Me.grpViolation.Controls.Add(Me.dgvViolations)
        Me.grpViolation.Location = New System.Drawing.Point(23, 263)
        Me.grpViolation.Name = "grpViolation"
        Me.grpViolation.Size = New System.Drawing.Size(526, 165)
        Me.grpViolation.TabIndex = 25
        Me.grpViolation.TabStop = False
        Me.grpViolation.Text = "Violation"
        '
        'ctlComplianceBuyCheckReturndDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpViolation)
        Me.Controls.Add(Me.grpInvestigator)
        Me.Controls.Add(Me.cboFoodDisposition)
        Me.Controls.Add(Me.lblFoodDisposition)
        Me.Controls.Add(Me.lblDeliverySystemType)
        Me.Controls.Add(Me.cboDeliverySystemType)
        Me.Controls.Add(Me.umeCheckNumber)
        Me.Controls.Add(Me.uccBankDate)
        Me.Controls.Add(Me.uccUsedDate)
        Me.Controls.Add(Me.lblAmountOverUnder)
        Me.Controls.Add(Me.lblScannerAmount)
        Me.Controls.Add(Me.lblPurchaseAmount)
        Me.Controls.Add(Me.lblShelfAmount)
        Me.Controls.Add(Me.lblRedeemedAmount)
        Me.Controls.Add(Me.lblBankDate)
        Me.Controls.Add(Me.lblUsedDate)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblCheckNumber)
        Me.Controls.Add(Me.cboStatus)
        Me.Controls.Add(Me.unePurchaseAmount)
        Me.Controls.Add(Me.uneRedeemedAmount)
        Me.Controls.Add(Me.uneShelfAmount)
        Me.Controls.Add(Me.uneScannerAmount)
        Me.Controls.Add(Me.uneFinalAmount)
        Me.Name = "ctlComplianceBuyCheckReturndDetail"
        Me.Size = New System.Drawing.Size(564, 435)
        CType(Me.dgvViolations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccBankDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccUsedDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unePurchaseAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneRedeemedAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneShelfAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneScannerAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneFinalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInvestigator.ResumeLayout(False)
        Me.grpInvestigator.PerformLayout()
        Me.grpViolation.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents dgvViolations As System.Windows.Forms.DataGridView
    Friend WithEvents lblDeliverySystemType As System.Windows.Forms.Label
    Friend WithEvents cboDeliverySystemType As System.Windows.Forms.ComboBox
    Friend WithEvents umeCheckNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents uccBankDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccUsedDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblAmountOverUnder As System.Windows.Forms.Label
    Friend WithEvents lblScannerAmount As System.Windows.Forms.Label
    Friend WithEvents lblPurchaseAmount As System.Windows.Forms.Label
    Friend WithEvents lblShelfAmount As System.Windows.Forms.Label
    Friend WithEvents lblRedeemedAmount As System.Windows.Forms.Label
    Friend WithEvents lblBankDate As System.Windows.Forms.Label
    Friend WithEvents lblUsedDate As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblCheckNumber As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents unePurchaseAmount As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents uneRedeemedAmount As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents uneShelfAmount As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents uneScannerAmount As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents uneFinalAmount As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents cboFoodDisposition As System.Windows.Forms.ComboBox
    Friend WithEvents lblFoodDisposition As System.Windows.Forms.Label
    Friend WithEvents grpInvestigator As System.Windows.Forms.GroupBox
    Friend WithEvents cboInvestigator As System.Windows.Forms.ComboBox
    Friend WithEvents rbInternal As System.Windows.Forms.RadioButton
    Friend WithEvents rbOutsideSystem As System.Windows.Forms.RadioButton
    Friend WithEvents grpViolation As System.Windows.Forms.GroupBox

End Class
