<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClaimRescinded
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
        Dim CalendarCombo2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClaimRescinded))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblStaffMember = New System.Windows.Forms.Label
        Me.lblAmountAssessed = New System.Windows.Forms.Label
        Me.uccDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.cboStaffMember = New System.Windows.Forms.ComboBox
        Me.umeAmount = New WIC.Windows.Common.UltraNumericEditorControl
        Me.gbViolations = New System.Windows.Forms.GroupBox
        Me.lblTotalDueAmount = New System.Windows.Forms.Label
        Me.dgvSummary = New System.Windows.Forms.DataGridView
        Me.OccurredDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colClaim = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCollection = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblViolationsSubtotal = New System.Windows.Forms.Label
        CType(Me.uccDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umeAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbViolations.SuspendLayout()
        CType(Me.dgvSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(375, 382)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(294, 382)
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
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(118, 256)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(30, 13)
        Me.lblDate.TabIndex = 9
        Me.lblDate.Text = "Date"
        '
        'lblStaffMember
        '
        Me.lblStaffMember.AutoSize = True
        Me.lblStaffMember.Location = New System.Drawing.Point(120, 293)
        Me.lblStaffMember.Name = "lblStaffMember"
        Me.lblStaffMember.Size = New System.Drawing.Size(29, 13)
        Me.lblStaffMember.TabIndex = 10
        Me.lblStaffMember.Text = "Staff"
        '
        'lblAmountAssessed
        '
        Me.lblAmountAssessed.AutoSize = True
        Me.lblAmountAssessed.Location = New System.Drawing.Point(51, 326)
        Me.lblAmountAssessed.Name = "lblAmountAssessed"
        Me.lblAmountAssessed.Size = New System.Drawing.Size(97, 13)
        Me.lblAmountAssessed.TabIndex = 11
        Me.lblAmountAssessed.Text = "Amount to Rescind"
        '
        'uccDate
        '
        Me.uccDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccDate.DateButtons.Add(CalendarCombo2)
        Me.uccDate.Location = New System.Drawing.Point(164, 248)
        Me.uccDate.Name = "uccDate"
        Me.uccDate.NonAutoSizeHeight = 24
        Me.uccDate.NullDateLabel = ""
        Me.uccDate.Size = New System.Drawing.Size(102, 21)
        Me.uccDate.TabIndex = 12
        Me.uccDate.Tag = "Date"
        Me.uccDate.Value = CType(resources.GetObject("uccDate.Value"), Object)
        '
        'cboStaffMember
        '
        Me.cboStaffMember.FormattingEnabled = True
        Me.cboStaffMember.Location = New System.Drawing.Point(164, 285)
        Me.cboStaffMember.Name = "cboStaffMember"
        Me.cboStaffMember.Size = New System.Drawing.Size(121, 21)
        Me.cboStaffMember.TabIndex = 13
        Me.cboStaffMember.Tag = "StaffMember"
        '
        'umeAmount
        '
        Me.umeAmount.Location = New System.Drawing.Point(164, 322)
        Me.umeAmount.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptChars
        Me.umeAmount.MaskInput = "$nnnnn.nn"
        Me.umeAmount.Name = "umeAmount"
        Me.umeAmount.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.umeAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeAmount.Size = New System.Drawing.Size(121, 21)
        Me.umeAmount.TabIndex = 14
        Me.umeAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeAmount.Tag = "AmountAssessed"
        '
        'gbViolations
        '
        Me.gbViolations.Controls.Add(Me.lblTotalDueAmount)
        Me.gbViolations.Controls.Add(Me.dgvSummary)
        Me.gbViolations.Controls.Add(Me.lblViolationsSubtotal)
        Me.gbViolations.Location = New System.Drawing.Point(12, 12)
        Me.gbViolations.Name = "gbViolations"
        Me.gbViolations.Size = New System.Drawing.Size(444, 210)
        Me.gbViolations.TabIndex = 15
        Me.gbViolations.TabStop = False
        Me.gbViolations.Text = "Summary"
        '
        'lblTotalDueAmount
        '
        Me.lblTotalDueAmount.AutoSize = True
        Me.lblTotalDueAmount.Location = New System.Drawing.Point(328, 182)
        Me.lblTotalDueAmount.Name = "lblTotalDueAmount"
        Me.lblTotalDueAmount.Size = New System.Drawing.Size(0, 13)
        Me.lblTotalDueAmount.TabIndex = 2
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
        DataGridViewCellStyle4.Format = "MM/dd/yyyy"
        Me.OccurredDate.DefaultCellStyle = DataGridViewCellStyle4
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
        'frmClaimRescinded
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(464, 440)
        Me.Controls.Add(Me.gbViolations)
        Me.Controls.Add(Me.umeAmount)
        Me.Controls.Add(Me.cboStaffMember)
        Me.Controls.Add(Me.uccDate)
        Me.Controls.Add(Me.lblAmountAssessed)
        Me.Controls.Add(Me.lblStaffMember)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClaimRescinded"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = mFormTitle
        CType(Me.uccDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umeAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbViolations.ResumeLayout(False)
        Me.gbViolations.PerformLayout()
        CType(Me.dgvSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblStaffMember As System.Windows.Forms.Label
    Friend WithEvents lblAmountAssessed As System.Windows.Forms.Label
    Protected WithEvents uccDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents cboStaffMember As System.Windows.Forms.ComboBox
    Friend WithEvents umeAmount As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents gbViolations As System.Windows.Forms.GroupBox
    Friend WithEvents lblViolationsSubtotal As System.Windows.Forms.Label
    Friend WithEvents dgvSummary As System.Windows.Forms.DataGridView
    Friend WithEvents OccurredDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClaim As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCollection As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotalDueAmount As System.Windows.Forms.Label
End Class
