Imports WIC.Windows.Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCollection
    Inherits WIC.Windows.Vendor.frmDialogBase

    'Form overrides dispose to clean up the component list.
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
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Appearance4 = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblDateMonitoring = New System.Windows.Forms.Label
        Me.lblAmountCollected = New System.Windows.Forms.Label
        Me.uccOriginalMonitoringDate = New WIC.Windows.Common.CalendarControl
        Me.umeCheckAmount = New WIC.Windows.Common.UltraNumericEditorControl
        Me.gbViolations = New System.Windows.Forms.GroupBox
        Me.lblTotalAmountDue = New System.Windows.Forms.Label
        Me.dgvSummary = New System.Windows.Forms.DataGridView
        Me.lblViolationsSubtotal = New System.Windows.Forms.Label
        Me.lblDateonCheck = New System.Windows.Forms.Label
        Me.uccCheckDate = New WIC.Windows.Common.CalendarControl
        Me.lblDateReceived = New System.Windows.Forms.Label
        Me.uccDateCheckReceived = New WIC.Windows.Common.CalendarControl
        Me.lblCheckNo = New System.Windows.Forms.Label
        Me.umeCheckNumber = New WIC.Windows.Common.UltraMaskedEditControl
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAssessed = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRescinded = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCollected = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.uccOriginalMonitoringDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umeCheckAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbViolations.SuspendLayout()
        CType(Me.dgvSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccCheckDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccDateCheckReceived, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(381, 325)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(300, 325)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "OccurredDate"
        Me.DataGridViewTextBoxColumn1.FillWeight = 136.9338!
        Me.DataGridViewTextBoxColumn1.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 262
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Description"
        Me.DataGridViewTextBoxColumn2.FillWeight = 136.9338!
        Me.DataGridViewTextBoxColumn2.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 262
        '
        'lblDateMonitoring
        '
        Me.lblDateMonitoring.Location = New System.Drawing.Point(9, 198)
        Me.lblDateMonitoring.Name = "lblDateMonitoring"
        Me.lblDateMonitoring.Size = New System.Drawing.Size(132, 14)
        Me.lblDateMonitoring.TabIndex = 9
        Me.lblDateMonitoring.Text = "Original Monitoring Date"
        Me.lblDateMonitoring.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAmountCollected
        '
        Me.lblAmountCollected.Location = New System.Drawing.Point(21, 273)
        Me.lblAmountCollected.Name = "lblAmountCollected"
        Me.lblAmountCollected.Size = New System.Drawing.Size(120, 14)
        Me.lblAmountCollected.TabIndex = 11
        Me.lblAmountCollected.Text = "Check Amount"
        Me.lblAmountCollected.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccOriginalMonitoringDate
        '
        Me.uccOriginalMonitoringDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccOriginalMonitoringDate.Location = New System.Drawing.Point(156, 194)
        Me.uccOriginalMonitoringDate.Name = "uccOriginalMonitoringDate"
        Me.uccOriginalMonitoringDate.NonAutoSizeHeight = 24
        Me.uccOriginalMonitoringDate.NullDateLabel = ""
        Me.uccOriginalMonitoringDate.Size = New System.Drawing.Size(102, 21)
        Me.uccOriginalMonitoringDate.SpinButtonIncrementValue = 0
        Me.uccOriginalMonitoringDate.TabIndex = 0
        Me.uccOriginalMonitoringDate.Tag = "OriginalMonitoringDate"
        Me.uccOriginalMonitoringDate.Value = Nothing
        '
        'umeCheckAmount
        '
        Me.umeCheckAmount.Location = New System.Drawing.Point(156, 269)
        Me.umeCheckAmount.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.umeCheckAmount.MaskInput = "$nnn,nnn.nn"
        Me.umeCheckAmount.Name = "umeCheckAmount"
        Me.umeCheckAmount.Nullable = True
        Me.umeCheckAmount.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.umeCheckAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeCheckAmount.Size = New System.Drawing.Size(102, 21)
        Me.umeCheckAmount.TabIndex = 3
        Me.umeCheckAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeCheckAmount.Tag = "CheckAmount"
        '
        'gbViolations
        '
        Me.gbViolations.Controls.Add(Me.lblTotalAmountDue)
        Me.gbViolations.Controls.Add(Me.dgvSummary)
        Me.gbViolations.Controls.Add(Me.lblViolationsSubtotal)
        Me.gbViolations.Location = New System.Drawing.Point(12, 12)
        Me.gbViolations.Name = "gbViolations"
        Me.gbViolations.Size = New System.Drawing.Size(444, 164)
        Me.gbViolations.TabIndex = 7
        Me.gbViolations.TabStop = False
        Me.gbViolations.Text = "Summary"
        '
        'lblTotalAmountDue
        '
        Me.lblTotalAmountDue.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTotalAmountDue.Location = New System.Drawing.Point(352, 140)
        Me.lblTotalAmountDue.Name = "lblTotalAmountDue"
        Me.lblTotalAmountDue.Size = New System.Drawing.Size(58, 15)
        Me.lblTotalAmountDue.TabIndex = 2
        Me.lblTotalAmountDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dgvSummary
        '
        Me.dgvSummary.AllowUserToAddRows = False
        Me.dgvSummary.AllowUserToDeleteRows = False
        Me.dgvSummary.AllowUserToResizeRows = False
        Me.dgvSummary.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvSummary.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvSummary.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSummary.Location = New System.Drawing.Point(4, 19)
        Me.dgvSummary.MultiSelect = False
        Me.dgvSummary.Name = "dgvSummary"
        Me.dgvSummary.ReadOnly = True
        Me.dgvSummary.RowHeadersVisible = False
        Me.dgvSummary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSummary.Size = New System.Drawing.Size(434, 109)
        Me.dgvSummary.StandardTab = True
        Me.dgvSummary.TabIndex = 8
        Me.dgvSummary.Tag = "ViolationsFound"
        '
        'lblViolationsSubtotal
        '
        Me.lblViolationsSubtotal.AutoSize = True
        Me.lblViolationsSubtotal.Location = New System.Drawing.Point(261, 143)
        Me.lblViolationsSubtotal.Name = "lblViolationsSubtotal"
        Me.lblViolationsSubtotal.Size = New System.Drawing.Size(96, 13)
        Me.lblViolationsSubtotal.TabIndex = 0
        Me.lblViolationsSubtotal.Text = "Total Amount Due:"
        '
        'lblDateonCheck
        '
        Me.lblDateonCheck.Location = New System.Drawing.Point(21, 248)
        Me.lblDateonCheck.Name = "lblDateonCheck"
        Me.lblDateonCheck.Size = New System.Drawing.Size(120, 14)
        Me.lblDateonCheck.TabIndex = 16
        Me.lblDateonCheck.Text = "Check Date"
        Me.lblDateonCheck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccCheckDate
        '
        Me.uccCheckDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccCheckDate.Location = New System.Drawing.Point(156, 244)
        Me.uccCheckDate.Name = "uccCheckDate"
        Me.uccCheckDate.NonAutoSizeHeight = 24
        Me.uccCheckDate.NullDateLabel = ""
        Me.uccCheckDate.Size = New System.Drawing.Size(102, 21)
        Me.uccCheckDate.SpinButtonIncrementValue = 0
        Me.uccCheckDate.TabIndex = 2
        Me.uccCheckDate.Tag = "CheckDate"
        Me.uccCheckDate.Value = Nothing
        '
        'lblDateReceived
        '
        Me.lblDateReceived.Location = New System.Drawing.Point(21, 298)
        Me.lblDateReceived.Name = "lblDateReceived"
        Me.lblDateReceived.Size = New System.Drawing.Size(120, 14)
        Me.lblDateReceived.TabIndex = 18
        Me.lblDateReceived.Text = "Date Check Received"
        Me.lblDateReceived.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccDateCheckReceived
        '
        Me.uccDateCheckReceived.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateCheckReceived.Location = New System.Drawing.Point(156, 294)
        Me.uccDateCheckReceived.Name = "uccDateCheckReceived"
        Me.uccDateCheckReceived.NonAutoSizeHeight = 24
        Me.uccDateCheckReceived.NullDateLabel = ""
        Me.uccDateCheckReceived.Size = New System.Drawing.Size(102, 21)
        Me.uccDateCheckReceived.SpinButtonIncrementValue = 0
        Me.uccDateCheckReceived.TabIndex = 4
        Me.uccDateCheckReceived.Tag = "DateCheckReceived"
        Me.uccDateCheckReceived.Value = Nothing
        '
        'lblCheckNo
        '
        Me.lblCheckNo.Location = New System.Drawing.Point(21, 223)
        Me.lblCheckNo.Name = "lblCheckNo"
        Me.lblCheckNo.Size = New System.Drawing.Size(120, 14)
        Me.lblCheckNo.TabIndex = 26
        Me.lblCheckNo.Text = "Check Number"
        Me.lblCheckNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeCheckNumber
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.umeCheckNumber.Appearance = Appearance3
        Me.umeCheckNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.umeCheckNumber.InputMask = "nnnnnnnnnn"
        Me.umeCheckNumber.Location = New System.Drawing.Point(156, 219)
        Appearance5.TextHAlignAsString = "Left"
        Me.umeCheckNumber.MaskLiteralsAppearance = Appearance5
        Me.umeCheckNumber.Name = "umeCheckNumber"
        Me.umeCheckNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Appearance4.TextHAlignAsString = "Left"
        Me.umeCheckNumber.PromptCharacterAppearance = Appearance4
        Me.umeCheckNumber.Size = New System.Drawing.Size(102, 20)
        Me.umeCheckNumber.TabIndex = 1
        Me.umeCheckNumber.Tag = "CheckNumber"
        '
        'colDate
        '
        DataGridViewCellStyle8.Format = "MM/dd/yyyy"
        Me.colDate.DefaultCellStyle = DataGridViewCellStyle8
        Me.colDate.FillWeight = 69.34935!
        Me.colDate.HeaderText = "Date"
        Me.colDate.Name = "colDate"
        Me.colDate.ReadOnly = True
        '
        'colDescription
        '
        Me.colDescription.FillWeight = 96.51118!
        Me.colDescription.HeaderText = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.ReadOnly = True
        '
        'colAssessed
        '
        Me.colAssessed.FillWeight = 96.51118!
        Me.colAssessed.HeaderText = "Assessed"
        Me.colAssessed.Name = "colAssessed"
        Me.colAssessed.ReadOnly = True
        '
        'colRescinded
        '
        Me.colRescinded.FillWeight = 96.51118!
        Me.colRescinded.HeaderText = "Rescinded"
        Me.colRescinded.Name = "colRescinded"
        Me.colRescinded.ReadOnly = True
        '
        'colCollected
        '
        Me.colCollected.FillWeight = 96.51118!
        Me.colCollected.HeaderText = "Collected"
        Me.colCollected.Name = "colCollected"
        Me.colCollected.ReadOnly = True
        '
        'frmCollection
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(464, 357)
        Me.Controls.Add(Me.umeCheckNumber)
        Me.Controls.Add(Me.lblCheckNo)
        Me.Controls.Add(Me.uccDateCheckReceived)
        Me.Controls.Add(Me.lblDateReceived)
        Me.Controls.Add(Me.uccCheckDate)
        Me.Controls.Add(Me.lblDateonCheck)
        Me.Controls.Add(Me.gbViolations)
        Me.Controls.Add(Me.umeCheckAmount)
        Me.Controls.Add(Me.uccOriginalMonitoringDate)
        Me.Controls.Add(Me.lblAmountCollected)
        Me.Controls.Add(Me.lblDateMonitoring)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "31000")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1024, 739)
        Me.MinimizeBox = False
        Me.Name = "frmCollection"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Collection"
        CType(Me.uccOriginalMonitoringDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umeCheckAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbViolations.ResumeLayout(False)
        Me.gbViolations.PerformLayout()
        CType(Me.dgvSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccCheckDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccDateCheckReceived, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblDateMonitoring As System.Windows.Forms.Label
    Friend WithEvents lblAmountCollected As System.Windows.Forms.Label
    Protected WithEvents uccOriginalMonitoringDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents umeCheckAmount As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents gbViolations As System.Windows.Forms.GroupBox
    Friend WithEvents lblViolationsSubtotal As System.Windows.Forms.Label
    Friend WithEvents dgvSummary As System.Windows.Forms.DataGridView
    Friend WithEvents lblDateonCheck As System.Windows.Forms.Label
    Protected WithEvents uccCheckDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblDateReceived As System.Windows.Forms.Label
    Protected WithEvents uccDateCheckReceived As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblCheckNo As System.Windows.Forms.Label
    Friend WithEvents umeCheckNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblTotalAmountDue As System.Windows.Forms.Label
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAssessed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRescinded As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCollected As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
