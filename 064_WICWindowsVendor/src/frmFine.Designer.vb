<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFine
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFine))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblDateOfFine = New System.Windows.Forms.Label
        Me.lblStaffMember = New System.Windows.Forms.Label
        Me.lblTotalFineAssessed = New System.Windows.Forms.Label
        Me.cboStaffMember = New System.Windows.Forms.ComboBox
        Me.gbViolations = New System.Windows.Forms.GroupBox
        Me.dgvMonitoringEvents = New WIC.Windows.Common.EditableDataGridView
        Me.chkSelectEvents = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.gbDetails = New System.Windows.Forms.GroupBox
        Me.dgvViolations = New WIC.Windows.Common.EditableDataGridView
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.gbViolationSummary = New System.Windows.Forms.GroupBox
        Me.dgvSummary = New WIC.Windows.Common.EditableDataGridView
        Me.txtTotalFineAssessed = New System.Windows.Forms.Label
        Me.uccDateOfFine = New WIC.Windows.Common.CalendarControl
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDateOfEvent = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colViolations = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDescr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colClass = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOccurrence = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colFine = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.gbViolations.SuspendLayout()
        CType(Me.dgvMonitoringEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDetails.SuspendLayout()
        CType(Me.dgvViolations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbViolationSummary.SuspendLayout()
        CType(Me.dgvSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccDateOfFine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(575, 459)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(485, 459)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblDateOfFine
        '
        Me.lblDateOfFine.Location = New System.Drawing.Point(34, 381)
        Me.lblDateOfFine.Name = "lblDateOfFine"
        Me.lblDateOfFine.Size = New System.Drawing.Size(95, 14)
        Me.lblDateOfFine.TabIndex = 9
        Me.lblDateOfFine.Text = "Date of Fine"
        Me.lblDateOfFine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStaffMember
        '
        Me.lblStaffMember.Location = New System.Drawing.Point(31, 439)
        Me.lblStaffMember.Name = "lblStaffMember"
        Me.lblStaffMember.Size = New System.Drawing.Size(98, 14)
        Me.lblStaffMember.TabIndex = 10
        Me.lblStaffMember.Text = "Staff Member"
        Me.lblStaffMember.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalFineAssessed
        '
        Me.lblTotalFineAssessed.Location = New System.Drawing.Point(14, 410)
        Me.lblTotalFineAssessed.Name = "lblTotalFineAssessed"
        Me.lblTotalFineAssessed.Size = New System.Drawing.Size(115, 14)
        Me.lblTotalFineAssessed.TabIndex = 11
        Me.lblTotalFineAssessed.Text = "Total Fine Assessed"
        Me.lblTotalFineAssessed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStaffMember
        '
        Me.cboStaffMember.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStaffMember.FormattingEnabled = True
        Me.cboStaffMember.Location = New System.Drawing.Point(149, 435)
        Me.cboStaffMember.Name = "cboStaffMember"
        Me.cboStaffMember.Size = New System.Drawing.Size(192, 21)
        Me.cboStaffMember.Sorted = True
        Me.cboStaffMember.TabIndex = 5
        Me.cboStaffMember.Tag = "StaffMember"
        '
        'gbViolations
        '
        Me.gbViolations.Controls.Add(Me.dgvMonitoringEvents)
        Me.gbViolations.Location = New System.Drawing.Point(12, 35)
        Me.gbViolations.Name = "gbViolations"
        Me.gbViolations.Size = New System.Drawing.Size(444, 179)
        Me.gbViolations.TabIndex = 0
        Me.gbViolations.TabStop = False
        Me.gbViolations.Text = "Select the Monitoring Events that Compel the Fine"
        '
        'dgvMonitoringEvents
        '
        Me.dgvMonitoringEvents.AllowUserToAddRows = False
        Me.dgvMonitoringEvents.AllowUserToDeleteRows = False
        Me.dgvMonitoringEvents.AllowUserToResizeColumns = True
        Me.dgvMonitoringEvents.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvMonitoringEvents.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvMonitoringEvents.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvMonitoringEvents.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMonitoringEvents.Location = New System.Drawing.Point(4, 19)
        Me.dgvMonitoringEvents.Name = "dgvMonitoringEvents"
        Me.dgvMonitoringEvents.NonEditColor = System.Drawing.Color.White
        Me.dgvMonitoringEvents.ReadOnly = True
        Me.dgvMonitoringEvents.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMonitoringEvents.ShowEditingIcon = False
        Me.dgvMonitoringEvents.Size = New System.Drawing.Size(434, 154)
        Me.dgvMonitoringEvents.SuppressDataErrors = False
        Me.dgvMonitoringEvents.TabIndex = 1
        Me.dgvMonitoringEvents.Tag = "MonitoringEvents"
        '
        'chkSelectEvents
        '
        Me.chkSelectEvents.FillWeight = 20.70595!
        Me.chkSelectEvents.HeaderText = " "
        Me.chkSelectEvents.Name = "chkSelectEvents"
        Me.chkSelectEvents.ReadOnly = True
        '
        'gbDetails
        '
        Me.gbDetails.Controls.Add(Me.dgvViolations)
        Me.gbDetails.Location = New System.Drawing.Point(11, 220)
        Me.gbDetails.Name = "gbDetails"
        Me.gbDetails.Size = New System.Drawing.Size(638, 151)
        Me.gbDetails.TabIndex = 2
        Me.gbDetails.TabStop = False
        Me.gbDetails.Text = "Violations Associated with Selected Events"
        '
        'dgvViolations
        '
        Me.dgvViolations.AllowUserToAddRows = False
        Me.dgvViolations.AllowUserToDeleteRows = False
        Me.dgvViolations.AllowUserToResizeColumns = True
        Me.dgvViolations.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvViolations.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvViolations.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvViolations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvViolations.Location = New System.Drawing.Point(4, 19)
        Me.dgvViolations.Name = "dgvViolations"
        Me.dgvViolations.NonEditColor = System.Drawing.Color.White
        Me.dgvViolations.ReadOnly = True
        Me.dgvViolations.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvViolations.Size = New System.Drawing.Size(628, 124)
        Me.dgvViolations.SuppressDataErrors = False
        Me.dgvViolations.TabIndex = 3
        Me.dgvViolations.Tag = "Violations"
        '
        'gbViolationSummary
        '
        Me.gbViolationSummary.Controls.Add(Me.dgvSummary)
        Me.gbViolationSummary.Location = New System.Drawing.Point(463, 35)
        Me.gbViolationSummary.Name = "gbViolationSummary"
        Me.gbViolationSummary.Size = New System.Drawing.Size(185, 179)
        Me.gbViolationSummary.TabIndex = 17
        Me.gbViolationSummary.TabStop = False
        Me.gbViolationSummary.Text = "Violation Summary by Class"
        '
        'dgvSummary
        '
        Me.dgvSummary.AllowUserToResizeColumns = True
        Me.dgvSummary.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvSummary.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvSummary.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSummary.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSummary.EditColor = System.Drawing.SystemColors.Control
        Me.dgvSummary.Location = New System.Drawing.Point(4, 19)
        Me.dgvSummary.Name = "dgvSummary"
        Me.dgvSummary.NonEditColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        Me.dgvSummary.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSummary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvSummary.Size = New System.Drawing.Size(175, 154)
        Me.dgvSummary.SuppressDataErrors = False
        Me.dgvSummary.TabIndex = 0
        '
        'txtTotalFineAssessed
        '
        Me.txtTotalFineAssessed.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtTotalFineAssessed.Location = New System.Drawing.Point(146, 410)
        Me.txtTotalFineAssessed.Name = "txtTotalFineAssessed"
        Me.txtTotalFineAssessed.Size = New System.Drawing.Size(80, 14)
        Me.txtTotalFineAssessed.TabIndex = 18
        Me.txtTotalFineAssessed.Tag = "TotalFineAssessed"
        Me.txtTotalFineAssessed.Text = "$700.00"
        Me.txtTotalFineAssessed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccDateOfFine
        '
        Me.uccDateOfFine.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateOfFine.DateButtons.Add(DateButton1)
        Me.uccDateOfFine.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccDateOfFine.Location = New System.Drawing.Point(149, 377)
        Me.uccDateOfFine.MonthScrollChange = 1
        Me.uccDateOfFine.Name = "uccDateOfFine"
        Me.uccDateOfFine.NonAutoSizeHeight = 24
        Me.uccDateOfFine.NullDateLabel = ""
        Me.uccDateOfFine.Size = New System.Drawing.Size(102, 21)
        Me.uccDateOfFine.TabIndex = 4
        Me.uccDateOfFine.Tag = "DateOfFine"
        Me.uccDateOfFine.Value = resources.GetObject("uccDateOfFine.Value")
        Me.uccDateOfFine.YearScrollChange = 1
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
        'colDateOfEvent
        '
        DataGridViewCellStyle2.Format = "MM/dd/yyyy"
        Me.colDateOfEvent.DefaultCellStyle = DataGridViewCellStyle2
        Me.colDateOfEvent.FillWeight = 42.6396!
        Me.colDateOfEvent.HeaderText = "Date"
        Me.colDateOfEvent.Name = "colDateOfEvent"
        Me.colDateOfEvent.ReadOnly = True
        '
        'colDescription
        '
        Me.colDescription.DataPropertyName = "Description"
        Me.colDescription.FillWeight = 171.2848!
        Me.colDescription.HeaderText = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.ReadOnly = True
        '
        'colViolations
        '
        Me.colViolations.FillWeight = 45.36965!
        Me.colViolations.HeaderText = "Violations"
        Me.colViolations.Name = "colViolations"
        Me.colViolations.ReadOnly = True
        '
        'colDate
        '
        Me.colDate.DataPropertyName = "OccurredDate"
        DataGridViewCellStyle3.Format = "MM/dd/yyyy"
        Me.colDate.DefaultCellStyle = DataGridViewCellStyle3
        Me.colDate.FillWeight = 68.11202!
        Me.colDate.HeaderText = "Date"
        Me.colDate.Name = "colDate"
        Me.colDate.ReadOnly = True
        '
        'colDescr
        '
        Me.colDescr.FillWeight = 320.3183!
        Me.colDescr.HeaderText = "Description"
        Me.colDescr.Name = "colDescr"
        Me.colDescr.ReadOnly = True
        '
        'colClass
        '
        Me.colClass.FillWeight = 41.2366!
        Me.colClass.HeaderText = "Class"
        Me.colClass.Name = "colClass"
        Me.colClass.ReadOnly = True
        '
        'colOccurrence
        '
        Me.colOccurrence.DataPropertyName = "Description"
        Me.colOccurrence.FillWeight = 59.52138!
        Me.colOccurrence.HeaderText = "Occurrence"
        Me.colOccurrence.Name = "colOccurrence"
        Me.colOccurrence.ReadOnly = True
        '
        'colFine
        '
        Me.colFine.FillWeight = 52.38573!
        Me.colFine.HeaderText = "Fine"
        Me.colFine.Name = "colFine"
        Me.colFine.ReadOnly = True
        '
        'frmFine
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(664, 490)
        Me.Controls.Add(Me.txtTotalFineAssessed)
        Me.Controls.Add(Me.gbViolationSummary)
        Me.Controls.Add(Me.gbDetails)
        Me.Controls.Add(Me.gbViolations)
        Me.Controls.Add(Me.cboStaffMember)
        Me.Controls.Add(Me.uccDateOfFine)
        Me.Controls.Add(Me.lblTotalFineAssessed)
        Me.Controls.Add(Me.lblStaffMember)
        Me.Controls.Add(Me.lblDateOfFine)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "30800")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1024, 739)
        Me.MinimizeBox = False
        Me.Name = "frmFine"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fine"
        Me.gbViolations.ResumeLayout(False)
        CType(Me.dgvMonitoringEvents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDetails.ResumeLayout(False)
        CType(Me.dgvViolations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbViolationSummary.ResumeLayout(False)
        CType(Me.dgvSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccDateOfFine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblDateOfFine As System.Windows.Forms.Label
    Friend WithEvents lblStaffMember As System.Windows.Forms.Label
    Friend WithEvents lblTotalFineAssessed As System.Windows.Forms.Label
    Protected WithEvents uccDateOfFine As WIC.Windows.Common.CalendarControl
    Friend WithEvents cboStaffMember As System.Windows.Forms.ComboBox
    Friend WithEvents gbViolations As System.Windows.Forms.GroupBox
    Friend WithEvents dgvMonitoringEvents As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents gbDetails As System.Windows.Forms.GroupBox
    Friend WithEvents dgvViolations As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents gbViolationSummary As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotalFineAssessed As System.Windows.Forms.Label
    Friend WithEvents chkSelectEvents As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colDateOfEvent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colViolations As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClass As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOccurrence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFine As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvSummary As WIC.Windows.Common.EditableDataGridView
End Class
