<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRescission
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
    Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRescission))
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Me.btnCancel = New System.Windows.Forms.Button
    Me.btnOK = New System.Windows.Forms.Button
    Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
    Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.lblDateOfRescission = New System.Windows.Forms.Label
    Me.lblStaffMember = New System.Windows.Forms.Label
    Me.lblRescissionAmount = New System.Windows.Forms.Label
    Me.uccDateOfRescission = New WIC.Windows.Common.CalendarControl
    Me.cboStaffMember = New System.Windows.Forms.ComboBox
    Me.umeRescissionAmount = New WIC.Windows.Common.UltraNumericEditorControl
    Me.gbViolations = New System.Windows.Forms.GroupBox
    Me.txtTotalAmountDue = New System.Windows.Forms.Label
    Me.dgvSummary = New WIC.Windows.Common.EditableDataGridView
    Me.lblTotalAmountDue = New System.Windows.Forms.Label
    Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.colAssessed = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.colRescinded = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.colCollected = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.lblNote = New System.Windows.Forms.Label()
    Me.txtNote = New System.Windows.Forms.TextBox()
    Me.lblRepaymentAmount = New System.Windows.Forms.Label()
    Me.txtRepaymentAmount = New System.Windows.Forms.Label()
    CType(Me.uccDateOfRescission, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.umeRescissionAmount, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.gbViolations.SuspendLayout()
    CType(Me.dgvSummary, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'btnCancel
    '
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.Location = New System.Drawing.Point(379, 394)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(75, 23)
    Me.btnCancel.TabIndex = 5
    Me.btnCancel.Text = "Cancel"
    Me.btnCancel.UseVisualStyleBackColor = True
    '
    'btnOK
    '
    Me.btnOK.Location = New System.Drawing.Point(298, 394)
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
    'lblDateOfRescission
    '
    Me.lblDateOfRescission.Location = New System.Drawing.Point(4, 184)
    Me.lblDateOfRescission.Name = "lblDateOfRescission"
    Me.lblDateOfRescission.Size = New System.Drawing.Size(124, 14)
    Me.lblDateOfRescission.TabIndex = 9
    Me.lblDateOfRescission.Text = "Date of Rescission"
    Me.lblDateOfRescission.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblStaffMember
    '
    Me.lblStaffMember.Location = New System.Drawing.Point(4, 234)
    Me.lblStaffMember.Name = "lblStaffMember"
    Me.lblStaffMember.Size = New System.Drawing.Size(124, 14)
    Me.lblStaffMember.TabIndex = 10
    Me.lblStaffMember.Text = "Staff Member"
    Me.lblStaffMember.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblRescissionAmount
    '
    Me.lblRescissionAmount.Location = New System.Drawing.Point(4, 209)
    Me.lblRescissionAmount.Name = "lblRescissionAmount"
    Me.lblRescissionAmount.Size = New System.Drawing.Size(124, 14)
    Me.lblRescissionAmount.TabIndex = 11
    Me.lblRescissionAmount.Text = "Rescission Amount"
    Me.lblRescissionAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'uccDateOfRescission
    '
    Me.uccDateOfRescission.BackColor = System.Drawing.SystemColors.Window
    Me.uccDateOfRescission.DateButtons.Add(DateButton1)
    Me.uccDateOfRescission.ForeColor = System.Drawing.SystemColors.ControlText
    Me.uccDateOfRescission.Location = New System.Drawing.Point(134, 180)
    Me.uccDateOfRescission.Name = "uccDateOfRescission"
    Me.uccDateOfRescission.NonAutoSizeHeight = 24
    Me.uccDateOfRescission.NullDateLabel = ""
    Me.uccDateOfRescission.ScrollChange = 0
    Me.uccDateOfRescission.Size = New System.Drawing.Size(102, 21)
    Me.uccDateOfRescission.TabIndex = 0
    Me.uccDateOfRescission.Tag = "Date"
    Me.uccDateOfRescission.Value = resources.GetObject("uccDateOfRescission.Value")
    Me.uccDateOfRescission.YearScrollChange = 1
    '
    'cboStaffMember
    '
    Me.cboStaffMember.FormattingEnabled = True
    Me.cboStaffMember.Location = New System.Drawing.Point(134, 230)
    Me.cboStaffMember.Name = "cboStaffMember"
    Me.cboStaffMember.Size = New System.Drawing.Size(285, 21)
    Me.cboStaffMember.TabIndex = 2
    Me.cboStaffMember.Tag = "StaffMember"
    '
    'umeRescissionAmount
    '
    Me.umeRescissionAmount.Location = New System.Drawing.Point(134, 205)
    Me.umeRescissionAmount.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
    Me.umeRescissionAmount.MaskInput = "$nnn,nnn.nn"
    Me.umeRescissionAmount.Name = "umeRescissionAmount"
    Me.umeRescissionAmount.Nullable = True
    Me.umeRescissionAmount.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
    Me.umeRescissionAmount.PromptChar = " "c
    Me.umeRescissionAmount.Size = New System.Drawing.Size(102, 21)
    Me.umeRescissionAmount.TabIndex = 1
    Me.umeRescissionAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.umeRescissionAmount.Tag = "AmountAssessed"
    '
    'gbViolations
    '
    Me.gbViolations.Controls.Add(Me.txtTotalAmountDue)
    Me.gbViolations.Controls.Add(Me.dgvSummary)
    Me.gbViolations.Controls.Add(Me.lblTotalAmountDue)
    Me.gbViolations.Location = New System.Drawing.Point(12, 12)
    Me.gbViolations.Name = "gbViolations"
    Me.gbViolations.Size = New System.Drawing.Size(444, 162)
    Me.gbViolations.TabIndex = 0
    Me.gbViolations.TabStop = False
    Me.gbViolations.Text = "Summary"
    '
    'txtTotalAmountDue
    '
    Me.txtTotalAmountDue.ForeColor = System.Drawing.SystemColors.Highlight
    Me.txtTotalAmountDue.Location = New System.Drawing.Point(342, 135)
    Me.txtTotalAmountDue.Name = "txtTotalAmountDue"
    Me.txtTotalAmountDue.Size = New System.Drawing.Size(90, 14)
    Me.txtTotalAmountDue.TabIndex = 3
    Me.txtTotalAmountDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
    Me.dgvSummary.TabIndex = 7
    Me.dgvSummary.Tag = "dgvSummary"
    '
    'lblTotalAmountDue
    '
    Me.lblTotalAmountDue.Location = New System.Drawing.Point(231, 137)
    Me.lblTotalAmountDue.Name = "lblTotalAmountDue"
    Me.lblTotalAmountDue.Size = New System.Drawing.Size(112, 14)
    Me.lblTotalAmountDue.TabIndex = 0
    Me.lblTotalAmountDue.Text = "Total Amount Due"
    Me.lblTotalAmountDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'colDate
    '
    Me.colDate.DataPropertyName = "OccurredDate"
    DataGridViewCellStyle1.Format = "MM/dd/yyyy"
    Me.colDate.DefaultCellStyle = DataGridViewCellStyle1
    Me.colDate.FillWeight = 70.71014!
    Me.colDate.HeaderText = "Date"
    Me.colDate.Name = "colDate"
    Me.colDate.ReadOnly = True
    '
    'colDescription
    '
    Me.colDescription.DataPropertyName = "Description"
    Me.colDescription.FillWeight = 116.6495!
    Me.colDescription.HeaderText = "Description"
    Me.colDescription.Name = "colDescription"
    Me.colDescription.ReadOnly = True
    '
    'colAssessed
    '
    Me.colAssessed.FillWeight = 89.23357!
    Me.colAssessed.HeaderText = "Assessed"
    Me.colAssessed.Name = "colAssessed"
    Me.colAssessed.ReadOnly = True
    '
    'colRescinded
    '
    Me.colRescinded.FillWeight = 89.23357!
    Me.colRescinded.HeaderText = "Rescinded"
    Me.colRescinded.Name = "colRescinded"
    Me.colRescinded.ReadOnly = True
    '
    'colCollected
    '
    Me.colCollected.FillWeight = 98.50314!
    Me.colCollected.HeaderText = "Collected"
    Me.colCollected.Name = "colCollected"
    Me.colCollected.ReadOnly = True
    '
    'lblNote
    '
    Me.lblNote.Location = New System.Drawing.Point(4, 284)
    Me.lblNote.Name = "lblNote"
    Me.lblNote.Size = New System.Drawing.Size(124, 14)
    Me.lblNote.TabIndex = 16
    Me.lblNote.Text = "Note"
    Me.lblNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtNote
    '
    Me.txtNote.AcceptsReturn = True
    Me.txtNote.Location = New System.Drawing.Point(134, 284)
    Me.txtNote.MaxLength = 4000
    Me.txtNote.Multiline = True
    Me.txtNote.Name = "txtNote"
    Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtNote.Size = New System.Drawing.Size(285, 90)
    Me.txtNote.TabIndex = 3
    Me.txtNote.Tag = "Notes"
    '
    'lblRepaymentAmount
    '
    Me.lblRepaymentAmount.Location = New System.Drawing.Point(4, 259)
    Me.lblRepaymentAmount.Name = "lblRepaymentAmount"
    Me.lblRepaymentAmount.Size = New System.Drawing.Size(124, 14)
    Me.lblRepaymentAmount.TabIndex = 18
    Me.lblRepaymentAmount.Text = "Repayment Amount"
    Me.lblRepaymentAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtRepaymentAmount
    '
    Me.txtRepaymentAmount.ForeColor = System.Drawing.SystemColors.Highlight
    Me.txtRepaymentAmount.Location = New System.Drawing.Point(134, 258)
    Me.txtRepaymentAmount.Name = "txtRepaymentAmount"
    Me.txtRepaymentAmount.Size = New System.Drawing.Size(82, 14)
    Me.txtRepaymentAmount.TabIndex = 19
    Me.txtRepaymentAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'frmRescission
    '
    Me.AcceptButton = Me.btnOK
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(464, 427)
    Me.Controls.Add(Me.txtRepaymentAmount)
    Me.Controls.Add(Me.lblRepaymentAmount)
    Me.Controls.Add(Me.txtNote)
    Me.Controls.Add(Me.lblNote)
    Me.Controls.Add(Me.gbViolations)
    Me.Controls.Add(Me.umeRescissionAmount)
    Me.Controls.Add(Me.cboStaffMember)
    Me.Controls.Add(Me.uccDateOfRescission)
    Me.Controls.Add(Me.lblRescissionAmount)
    Me.Controls.Add(Me.lblStaffMember)
    Me.Controls.Add(Me.lblDateOfRescission)
    Me.Controls.Add(Me.btnOK)
    Me.Controls.Add(Me.btnCancel)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.HelpProvider1.SetHelpKeyword(Me, "30900")
    Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
    Me.KeyPreview = True
    Me.Location = New System.Drawing.Point(0, 0)
    Me.MaximizeBox = False
    Me.MaximumSize = New System.Drawing.Size(1024, 739)
    Me.MinimizeBox = False
    Me.Name = "frmRescission"
    Me.HelpProvider1.SetShowHelp(Me, True)
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = mFormTitle
    CType(Me.uccDateOfRescission, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.umeRescissionAmount, System.ComponentModel.ISupportInitialize).EndInit()
    Me.gbViolations.ResumeLayout(False)
    CType(Me.dgvSummary, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents btnCancel As System.Windows.Forms.Button
  Friend WithEvents btnOK As System.Windows.Forms.Button
  Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
  Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents lblDateOfRescission As System.Windows.Forms.Label
  Friend WithEvents lblStaffMember As System.Windows.Forms.Label
  Friend WithEvents lblRescissionAmount As System.Windows.Forms.Label
  Protected WithEvents uccDateOfRescission As WIC.Windows.Common.CalendarControl
  Friend WithEvents cboStaffMember As System.Windows.Forms.ComboBox
  Friend WithEvents umeRescissionAmount As WIC.Windows.Common.UltraNumericEditorControl
  Friend WithEvents gbViolations As System.Windows.Forms.GroupBox
  Friend WithEvents lblTotalAmountDue As System.Windows.Forms.Label
  Friend WithEvents dgvSummary As WIC.Windows.Common.EditableDataGridView
  Friend WithEvents txtTotalAmountDue As System.Windows.Forms.Label
  Friend WithEvents lblNote As System.Windows.Forms.Label
  Friend WithEvents txtNote As System.Windows.Forms.TextBox
  Friend WithEvents lblRepaymentAmount As System.Windows.Forms.Label
  Friend WithEvents txtRepaymentAmount As System.Windows.Forms.Label
  Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents colAssessed As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents colRescinded As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents colCollected As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
