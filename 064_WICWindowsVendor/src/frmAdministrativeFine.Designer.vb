<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdministrativeFine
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
        Dim UltraCalendarCombo1_DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdministrativeFine))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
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
        Me.umeAmountAssessed = New WIC.Windows.Common.UltraNumericEditorControl
        Me.gbViolations = New System.Windows.Forms.GroupBox
        Me.dgvViolationsfound = New System.Windows.Forms.DataGridView
        Me.chkSelectViolations = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.OccurredDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.gbDetails = New System.Windows.Forms.GroupBox
        Me.dgvViolationDetails = New System.Windows.Forms.DataGridView
        Me.colClass = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colViolation = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colFine = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        CType(Me.uccDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umeAmountAssessed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbViolations.SuspendLayout()
        CType(Me.dgvViolationsfound, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDetails.SuspendLayout()
        CType(Me.dgvViolationDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(531, 634)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(441, 634)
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
        Me.lblDate.Location = New System.Drawing.Point(219, 473)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(30, 13)
        Me.lblDate.TabIndex = 9
        Me.lblDate.Text = "Date"
        '
        'lblStaffMember
        '
        Me.lblStaffMember.AutoSize = True
        Me.lblStaffMember.Location = New System.Drawing.Point(219, 508)
        Me.lblStaffMember.Name = "lblStaffMember"
        Me.lblStaffMember.Size = New System.Drawing.Size(29, 13)
        Me.lblStaffMember.TabIndex = 10
        Me.lblStaffMember.Text = "Staff"
        '
        'lblAmountAssessed
        '
        Me.lblAmountAssessed.AutoSize = True
        Me.lblAmountAssessed.Location = New System.Drawing.Point(168, 543)
        Me.lblAmountAssessed.Name = "lblAmountAssessed"
        Me.lblAmountAssessed.Size = New System.Drawing.Size(80, 13)
        Me.lblAmountAssessed.TabIndex = 11
        Me.lblAmountAssessed.Text = "Claim Assessed"
        '
        'uccDate
        '
        Me.uccDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccDate.DateButtons.Add(UltraCalendarCombo1_DateButton1)
        Me.uccDate.Location = New System.Drawing.Point(264, 465)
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
        Me.cboStaffMember.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStaffMember.FormattingEnabled = True
        Me.cboStaffMember.Location = New System.Drawing.Point(264, 502)
        Me.cboStaffMember.Name = "cboStaffMember"
        Me.cboStaffMember.Size = New System.Drawing.Size(192, 21)
        Me.cboStaffMember.Sorted = True
        Me.cboStaffMember.TabIndex = 13
        Me.cboStaffMember.Tag = "StaffMember"
        '
        'umeAmountAssessed
        '
        Me.umeAmountAssessed.Location = New System.Drawing.Point(264, 539)
        Me.umeAmountAssessed.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.umeAmountAssessed.MaskInput = "$nnnnn.nn"
        Me.umeAmountAssessed.Name = "umeAmountAssessed"
        Me.umeAmountAssessed.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.umeAmountAssessed.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeAmountAssessed.Size = New System.Drawing.Size(121, 21)
        Me.umeAmountAssessed.TabIndex = 14
        Me.umeAmountAssessed.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeAmountAssessed.Tag = "AmountAssessed"
        '
        'gbViolations
        '
        Me.gbViolations.Controls.Add(Me.dgvViolationsfound)
        Me.gbViolations.Location = New System.Drawing.Point(12, 35)
        Me.gbViolations.Name = "gbViolations"
        Me.gbViolations.Size = New System.Drawing.Size(444, 184)
        Me.gbViolations.TabIndex = 15
        Me.gbViolations.TabStop = False
        Me.gbViolations.Text = "Select the Compliance Buys that compel this Fine"
        '
        'dgvViolationsfound
        '
        Me.dgvViolationsfound.AllowUserToAddRows = False
        Me.dgvViolationsfound.AllowUserToDeleteRows = False
        Me.dgvViolationsfound.AllowUserToResizeRows = False
        Me.dgvViolationsfound.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvViolationsfound.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvViolationsfound.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvViolationsfound.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvViolationsfound.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.chkSelectViolations, Me.OccurredDate, Me.Description})
        Me.dgvViolationsfound.Location = New System.Drawing.Point(4, 19)
        Me.dgvViolationsfound.MultiSelect = False
        Me.dgvViolationsfound.Name = "dgvViolationsfound"
        Me.dgvViolationsfound.ReadOnly = True
        Me.dgvViolationsfound.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvViolationsfound.Size = New System.Drawing.Size(434, 150)
        Me.dgvViolationsfound.TabIndex = 1
        Me.dgvViolationsfound.Tag = "ViolationsFound"
        '
        'chkSelectViolations
        '
        Me.chkSelectViolations.FillWeight = 15.67008!
        Me.chkSelectViolations.HeaderText = ""
        Me.chkSelectViolations.Name = "chkSelectViolations"
        Me.chkSelectViolations.ReadOnly = True
        '
        'OccurredDate
        '
        Me.OccurredDate.DataPropertyName = "OccurredDate"
        DataGridViewCellStyle6.Format = "MM/dd/yyyy"
        Me.OccurredDate.DefaultCellStyle = DataGridViewCellStyle6
        Me.OccurredDate.FillWeight = 33.60614!
        Me.OccurredDate.HeaderText = "Date"
        Me.OccurredDate.Name = "OccurredDate"
        Me.OccurredDate.ReadOnly = True
        '
        'Description
        '
        Me.Description.DataPropertyName = "Description"
        Me.Description.FillWeight = 130.7238!
        Me.Description.HeaderText = "Description"
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        '
        'gbDetails
        '
        Me.gbDetails.Controls.Add(Me.dgvViolationDetails)
        Me.gbDetails.Location = New System.Drawing.Point(10, 242)
        Me.gbDetails.Name = "gbDetails"
        Me.gbDetails.Size = New System.Drawing.Size(596, 184)
        Me.gbDetails.TabIndex = 16
        Me.gbDetails.TabStop = False
        '
        'dgvViolationDetails
        '
        Me.dgvViolationDetails.AllowUserToAddRows = False
        Me.dgvViolationDetails.AllowUserToDeleteRows = False
        Me.dgvViolationDetails.AllowUserToResizeRows = False
        Me.dgvViolationDetails.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvViolationDetails.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvViolationDetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvViolationDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvViolationDetails.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colClass, Me.colCount, Me.colDate, Me.colViolation, Me.colFine})
        Me.dgvViolationDetails.Location = New System.Drawing.Point(4, 19)
        Me.dgvViolationDetails.MultiSelect = False
        Me.dgvViolationDetails.Name = "dgvViolationDetails"
        Me.dgvViolationDetails.ReadOnly = True
        Me.dgvViolationDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvViolationDetails.Size = New System.Drawing.Size(586, 150)
        Me.dgvViolationDetails.TabIndex = 1
        Me.dgvViolationDetails.Tag = "ViolationsFound"
        '
        'colClass
        '
        Me.colClass.FillWeight = 47.34697!
        Me.colClass.HeaderText = "Class"
        Me.colClass.Name = "colClass"
        Me.colClass.ReadOnly = True
        '
        'colCount
        '
        Me.colCount.FillWeight = 42.75598!
        Me.colCount.HeaderText = "Count"
        Me.colCount.Name = "colCount"
        Me.colCount.ReadOnly = True
        '
        'colDate
        '
        Me.colDate.DataPropertyName = "OccurredDate"
        DataGridViewCellStyle7.Format = "MM/dd/yyyy"
        Me.colDate.DefaultCellStyle = DataGridViewCellStyle7
        Me.colDate.FillWeight = 79.13698!
        Me.colDate.HeaderText = "Date"
        Me.colDate.Name = "colDate"
        Me.colDate.ReadOnly = True
        '
        'colViolation
        '
        Me.colViolation.DataPropertyName = "Description"
        Me.colViolation.FillWeight = 217.9187!
        Me.colViolation.HeaderText = "Violation"
        Me.colViolation.Name = "colViolation"
        Me.colViolation.ReadOnly = True
        '
        'colFine
        '
        Me.colFine.FillWeight = 77.17134!
        Me.colFine.HeaderText = "Fine"
        Me.colFine.Name = "colFine"
        Me.colFine.ReadOnly = True
        '
        'frmAdministrativeFine
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(618, 669)
        Me.Controls.Add(Me.gbDetails)
        Me.Controls.Add(Me.gbViolations)
        Me.Controls.Add(Me.umeAmountAssessed)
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
        Me.Name = "frmAdministrativeFine"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Administrative Fine"
        CType(Me.uccDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umeAmountAssessed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbViolations.ResumeLayout(False)
        CType(Me.dgvViolationsfound, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDetails.ResumeLayout(False)
        CType(Me.dgvViolationDetails, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents umeAmountAssessed As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents gbViolations As System.Windows.Forms.GroupBox
    Friend WithEvents dgvViolationsfound As System.Windows.Forms.DataGridView
    Friend WithEvents chkSelectViolations As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents OccurredDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gbDetails As System.Windows.Forms.GroupBox
    Friend WithEvents dgvViolationDetails As System.Windows.Forms.DataGridView
    Friend WithEvents colClass As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colViolation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFine As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
End Class
