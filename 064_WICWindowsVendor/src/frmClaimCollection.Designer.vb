Imports Wic.Windows.Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClaimCollection
    Inherits frmDialogBase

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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClaimCollection))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblDateMonitoring = New System.Windows.Forms.Label
        Me.lblAmountCollected = New System.Windows.Forms.Label
        Me.uccDateMonitoring = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.umeAmount = New Wic.Windows.Common.UltraNumericEditorControl
        Me.gbViolations = New System.Windows.Forms.GroupBox
        Me.dgvSummary = New System.Windows.Forms.DataGridView
        Me.OccurredDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colClaim = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCollection = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblViolationsSubtotal = New System.Windows.Forms.Label
        Me.lblDateonCheck = New System.Windows.Forms.Label
        Me.uccDateonCheck = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblDateReceived = New System.Windows.Forms.Label
        Me.uccDateReceived = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblPayment = New System.Windows.Forms.Label
        Me.rdoFull = New System.Windows.Forms.RadioButton
        Me.rdoPartial = New System.Windows.Forms.RadioButton
        Me.chkFine = New System.Windows.Forms.CheckBox
        Me.chkCMP = New System.Windows.Forms.CheckBox
        Me.lblCheckNo = New System.Windows.Forms.Label
        Me.umeCheckNo = New Wic.Windows.Common.UltraMaskedEditControl
        CType(Me.uccDateMonitoring, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umeAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbViolations.SuspendLayout()
        CType(Me.dgvSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccDateonCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccDateReceived, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(375, 551)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(294, 551)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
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
        Me.lblDateMonitoring.AutoSize = True
        Me.lblDateMonitoring.Location = New System.Drawing.Point(78, 257)
        Me.lblDateMonitoring.Name = "lblDateMonitoring"
        Me.lblDateMonitoring.Size = New System.Drawing.Size(120, 13)
        Me.lblDateMonitoring.TabIndex = 9
        Me.lblDateMonitoring.Text = "Original Monitoring Date"
        '
        'lblAmountCollected
        '
        Me.lblAmountCollected.AutoSize = True
        Me.lblAmountCollected.Location = New System.Drawing.Point(108, 372)
        Me.lblAmountCollected.Name = "lblAmountCollected"
        Me.lblAmountCollected.Size = New System.Drawing.Size(90, 13)
        Me.lblAmountCollected.TabIndex = 11
        Me.lblAmountCollected.Text = "Amount Collected"
        '
        'uccDateMonitoring
        '
        Me.uccDateMonitoring.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateMonitoring.DateButtons.Add(DateButton1)
        Me.uccDateMonitoring.Location = New System.Drawing.Point(213, 249)
        Me.uccDateMonitoring.Name = "uccDateMonitoring"
        Me.uccDateMonitoring.NonAutoSizeHeight = 24
        Me.uccDateMonitoring.NullDateLabel = ""
        Me.uccDateMonitoring.Size = New System.Drawing.Size(102, 21)
        Me.uccDateMonitoring.TabIndex = 12
        Me.uccDateMonitoring.Tag = "DateMonitoring"
        Me.uccDateMonitoring.Value = resources.GetObject("uccDateMonitoring.Value")
        '
        'umeAmount
        '
        Me.umeAmount.Location = New System.Drawing.Point(213, 364)
        Me.umeAmount.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptChars
        Me.umeAmount.MaskInput = "$nnnnn.nn"
        Me.umeAmount.Name = "umeAmount"
        Me.umeAmount.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.umeAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeAmount.Size = New System.Drawing.Size(102, 21)
        Me.umeAmount.TabIndex = 14
        Me.umeAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.umeAmount.Tag = "AmountCollected"
        '
        'gbViolations
        '
        Me.gbViolations.Controls.Add(Me.dgvSummary)
        Me.gbViolations.Controls.Add(Me.lblViolationsSubtotal)
        Me.gbViolations.Location = New System.Drawing.Point(12, 12)
        Me.gbViolations.Name = "gbViolations"
        Me.gbViolations.Size = New System.Drawing.Size(444, 210)
        Me.gbViolations.TabIndex = 15
        Me.gbViolations.TabStop = False
        Me.gbViolations.Text = "Summary"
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
        Me.dgvSummary.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OccurredDate, Me.Description, Me.colClaim, Me.colCollection})
        Me.dgvSummary.Location = New System.Drawing.Point(4, 19)
        Me.dgvSummary.MultiSelect = False
        Me.dgvSummary.Name = "dgvSummary"
        Me.dgvSummary.ReadOnly = True
        Me.dgvSummary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSummary.Size = New System.Drawing.Size(434, 150)
        Me.dgvSummary.TabIndex = 1
        Me.dgvSummary.Tag = "ViolationsFound"
        '
        'OccurredDate
        '
        Me.OccurredDate.DataPropertyName = "OccurredDate"
        DataGridViewCellStyle1.Format = "MM/dd/yyyy"
        Me.OccurredDate.DefaultCellStyle = DataGridViewCellStyle1
        Me.OccurredDate.FillWeight = 64.72868!
        Me.OccurredDate.HeaderText = "Date"
        Me.OccurredDate.Name = "OccurredDate"
        Me.OccurredDate.ReadOnly = True
        '
        'Description
        '
        Me.Description.DataPropertyName = "Description"
        Me.Description.FillWeight = 118.4221!
        Me.Description.HeaderText = "Description"
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        '
        'colClaim
        '
        Me.colClaim.FillWeight = 90.58957!
        Me.colClaim.HeaderText = "Claim"
        Me.colClaim.Name = "colClaim"
        Me.colClaim.ReadOnly = True
        '
        'colCollection
        '
        Me.colCollection.FillWeight = 90.58957!
        Me.colCollection.HeaderText = "Collection"
        Me.colCollection.Name = "colCollection"
        Me.colCollection.ReadOnly = True
        '
        'lblViolationsSubtotal
        '
        Me.lblViolationsSubtotal.AutoSize = True
        Me.lblViolationsSubtotal.Location = New System.Drawing.Point(264, 182)
        Me.lblViolationsSubtotal.Name = "lblViolationsSubtotal"
        Me.lblViolationsSubtotal.Size = New System.Drawing.Size(57, 13)
        Me.lblViolationsSubtotal.TabIndex = 0
        Me.lblViolationsSubtotal.Text = "Total Due:"
        '
        'lblDateonCheck
        '
        Me.lblDateonCheck.AutoSize = True
        Me.lblDateonCheck.Location = New System.Drawing.Point(119, 295)
        Me.lblDateonCheck.Name = "lblDateonCheck"
        Me.lblDateonCheck.Size = New System.Drawing.Size(79, 13)
        Me.lblDateonCheck.TabIndex = 16
        Me.lblDateonCheck.Text = "Date on Check"
        '
        'uccDateonCheck
        '
        Me.uccDateonCheck.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateonCheck.DateButtons.Add(DateButton2)
        Me.uccDateonCheck.Location = New System.Drawing.Point(213, 287)
        Me.uccDateonCheck.Name = "uccDateonCheck"
        Me.uccDateonCheck.NonAutoSizeHeight = 24
        Me.uccDateonCheck.NullDateLabel = ""
        Me.uccDateonCheck.Size = New System.Drawing.Size(102, 21)
        Me.uccDateonCheck.TabIndex = 17
        Me.uccDateonCheck.Tag = "DateOnCheck"
        Me.uccDateonCheck.Value = resources.GetObject("uccDateonCheck.Value")
        '
        'lblDateReceived
        '
        Me.lblDateReceived.AutoSize = True
        Me.lblDateReceived.Location = New System.Drawing.Point(96, 330)
        Me.lblDateReceived.Name = "lblDateReceived"
        Me.lblDateReceived.Size = New System.Drawing.Size(102, 13)
        Me.lblDateReceived.TabIndex = 18
        Me.lblDateReceived.Text = "Date Fine Received"
        '
        'uccDateReceived
        '
        Me.uccDateReceived.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateReceived.DateButtons.Add(DateButton3)
        Me.uccDateReceived.Location = New System.Drawing.Point(213, 322)
        Me.uccDateReceived.Name = "uccDateReceived"
        Me.uccDateReceived.NonAutoSizeHeight = 24
        Me.uccDateReceived.NullDateLabel = ""
        Me.uccDateReceived.Size = New System.Drawing.Size(102, 21)
        Me.uccDateReceived.TabIndex = 19
        Me.uccDateReceived.Tag = "DateReceived"
        Me.uccDateReceived.Value = resources.GetObject("uccDateReceived.Value")
        '
        'lblPayment
        '
        Me.lblPayment.AutoSize = True
        Me.lblPayment.Location = New System.Drawing.Point(150, 448)
        Me.lblPayment.Name = "lblPayment"
        Me.lblPayment.Size = New System.Drawing.Size(48, 13)
        Me.lblPayment.TabIndex = 20
        Me.lblPayment.Text = "Payment"
        '
        'rdoFull
        '
        Me.rdoFull.AutoSize = True
        Me.rdoFull.Location = New System.Drawing.Point(213, 443)
        Me.rdoFull.Name = "rdoFull"
        Me.rdoFull.Size = New System.Drawing.Size(41, 17)
        Me.rdoFull.TabIndex = 21
        Me.rdoFull.TabStop = True
        Me.rdoFull.Tag = "Full"
        Me.rdoFull.Text = "Full"
        Me.rdoFull.UseVisualStyleBackColor = True
        '
        'rdoPartial
        '
        Me.rdoPartial.AutoSize = True
        Me.rdoPartial.Location = New System.Drawing.Point(261, 443)
        Me.rdoPartial.Name = "rdoPartial"
        Me.rdoPartial.Size = New System.Drawing.Size(54, 17)
        Me.rdoPartial.TabIndex = 22
        Me.rdoPartial.TabStop = True
        Me.rdoPartial.Text = "Partial"
        Me.rdoPartial.UseVisualStyleBackColor = True
        '
        'chkFine
        '
        Me.chkFine.AutoSize = True
        Me.chkFine.Location = New System.Drawing.Point(168, 478)
        Me.chkFine.Name = "chkFine"
        Me.chkFine.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkFine.Size = New System.Drawing.Size(46, 17)
        Me.chkFine.TabIndex = 24
        Me.chkFine.Text = "Fine"
        Me.chkFine.UseVisualStyleBackColor = True
        '
        'chkCMP
        '
        Me.chkCMP.AutoSize = True
        Me.chkCMP.Location = New System.Drawing.Point(90, 514)
        Me.chkCMP.Name = "chkCMP"
        Me.chkCMP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkCMP.Size = New System.Drawing.Size(118, 17)
        Me.chkCMP.TabIndex = 25
        Me.chkCMP.Text = "Civil Money Penalty"
        Me.chkCMP.UseVisualStyleBackColor = True
        '
        'lblCheckNo
        '
        Me.lblCheckNo.AutoSize = True
        Me.lblCheckNo.Location = New System.Drawing.Point(150, 409)
        Me.lblCheckNo.Name = "lblCheckNo"
        Me.lblCheckNo.Size = New System.Drawing.Size(48, 13)
        Me.lblCheckNo.TabIndex = 26
        Me.lblCheckNo.Text = "Check #"
        '
        'umeCheckNo
        '
        Appearance1.TextHAlignAsString = "Left"
        Me.umeCheckNo.Appearance = Appearance1
        Me.umeCheckNo.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.umeCheckNo.InputMask = "nnnnnnnn"
        Me.umeCheckNo.Location = New System.Drawing.Point(213, 402)
        Appearance2.TextHAlignAsString = "Left"
        Me.umeCheckNo.MaskLiteralsAppearance = Appearance2
        Me.umeCheckNo.Name = "umeCheckNo"
        Me.umeCheckNo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Appearance3.TextHAlignAsString = "Left"
        Me.umeCheckNo.PromptCharacterAppearance = Appearance3
        Me.umeCheckNo.Size = New System.Drawing.Size(62, 20)
        Me.umeCheckNo.TabIndex = 29
        Me.umeCheckNo.Tag = "CheckNo"
        '
        'frmClaimCollection
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(464, 586)
        Me.Controls.Add(Me.umeCheckNo)
        Me.Controls.Add(Me.lblCheckNo)
        Me.Controls.Add(Me.chkCMP)
        Me.Controls.Add(Me.chkFine)
        Me.Controls.Add(Me.rdoPartial)
        Me.Controls.Add(Me.rdoFull)
        Me.Controls.Add(Me.lblPayment)
        Me.Controls.Add(Me.uccDateReceived)
        Me.Controls.Add(Me.lblDateReceived)
        Me.Controls.Add(Me.uccDateonCheck)
        Me.Controls.Add(Me.lblDateonCheck)
        Me.Controls.Add(Me.gbViolations)
        Me.Controls.Add(Me.umeAmount)
        Me.Controls.Add(Me.uccDateMonitoring)
        Me.Controls.Add(Me.lblAmountCollected)
        Me.Controls.Add(Me.lblDateMonitoring)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClaimCollection"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Claim Collection"
        CType(Me.uccDateMonitoring, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umeAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbViolations.ResumeLayout(False)
        Me.gbViolations.PerformLayout()
        CType(Me.dgvSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccDateonCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccDateReceived, System.ComponentModel.ISupportInitialize).EndInit()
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
    Protected WithEvents uccDateMonitoring As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents umeAmount As Wic.Windows.Common.UltraNumericEditorControl
    Friend WithEvents gbViolations As System.Windows.Forms.GroupBox
    Friend WithEvents lblViolationsSubtotal As System.Windows.Forms.Label
    Friend WithEvents dgvSummary As System.Windows.Forms.DataGridView
    Friend WithEvents OccurredDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClaim As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCollection As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblDateonCheck As System.Windows.Forms.Label
    Protected WithEvents uccDateonCheck As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblDateReceived As System.Windows.Forms.Label
    Protected WithEvents uccDateReceived As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblPayment As System.Windows.Forms.Label
    Friend WithEvents rdoFull As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPartial As System.Windows.Forms.RadioButton
    Friend WithEvents chkFine As System.Windows.Forms.CheckBox
    Friend WithEvents chkCMP As System.Windows.Forms.CheckBox
    Friend WithEvents lblCheckNo As System.Windows.Forms.Label
    Friend WithEvents umeCheckNo As Wic.Windows.Common.UltraMaskedEditControl
End Class
