<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateWaitingListProfile
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpWaitingListProfile As System.Windows.Forms.GroupBox
    Friend WithEvents uccEffectiveDate As WIC.Windows.Common.HaloSafe.UltraCalendarCombo
    Friend WithEvents lblEffectiveDate As System.Windows.Forms.Label
    Friend WithEvents uccExpirationDate As WIC.Windows.Common.HaloSafe.UltraCalendarCombo
    Friend WithEvents lblExpirationDate As System.Windows.Forms.Label
    Friend WithEvents chkIncludeVOCDocument As System.Windows.Forms.CheckBox
    Friend WithEvents lblLowestUnservedPriority As System.Windows.Forms.Label
    Friend WithEvents grpWaitingListCriteria As System.Windows.Forms.GroupBox
    Friend WithEvents dgvWaitingListCriteria As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents nudLowestUnservedPriority As System.Windows.Forms.NumericUpDown
    'NOTE: Do not use any code editor to modify the following procedure.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdateWaitingListProfile))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpWaitingListProfile = New System.Windows.Forms.GroupBox
        Me.lblLowestUnservedPriority = New System.Windows.Forms.Label
        Me.nudLowestUnservedPriority = New System.Windows.Forms.NumericUpDown
        Me.chkIncludeVOCDocument = New System.Windows.Forms.CheckBox
        Me.uccExpirationDate = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo
        Me.lblExpirationDate = New System.Windows.Forms.Label
        Me.uccEffectiveDate = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo
        Me.lblEffectiveDate = New System.Windows.Forms.Label
        Me.grpWaitingListCriteria = New System.Windows.Forms.GroupBox
        Me.dgvWaitingListCriteria = New WIC.Windows.Common.EditableDataGridView
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpWaitingListProfile.SuspendLayout()
        CType(Me.nudLowestUnservedPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccExpirationDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWaitingListCriteria.SuspendLayout()
        CType(Me.dgvWaitingListCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(312, 414)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 21
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(400, 414)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Text = "Cancel"
        '
        'grpWaitingListProfile
        '
        Me.grpWaitingListProfile.Controls.Add(Me.lblLowestUnservedPriority)
        Me.grpWaitingListProfile.Controls.Add(Me.nudLowestUnservedPriority)
        Me.grpWaitingListProfile.Controls.Add(Me.chkIncludeVOCDocument)
        Me.grpWaitingListProfile.Controls.Add(Me.uccExpirationDate)
        Me.grpWaitingListProfile.Controls.Add(Me.lblExpirationDate)
        Me.grpWaitingListProfile.Controls.Add(Me.uccEffectiveDate)
        Me.grpWaitingListProfile.Controls.Add(Me.lblEffectiveDate)
        Me.grpWaitingListProfile.Location = New System.Drawing.Point(8, 10)
        Me.grpWaitingListProfile.Name = "grpWaitingListProfile"
        Me.grpWaitingListProfile.Size = New System.Drawing.Size(469, 87)
        Me.grpWaitingListProfile.TabIndex = 21
        Me.grpWaitingListProfile.TabStop = False
        Me.grpWaitingListProfile.Tag = "WaitingListProfile"
        Me.grpWaitingListProfile.Text = "Waiting List Profile"
        '
        'lblLowestUnservedPriority
        '
        Me.lblLowestUnservedPriority.Location = New System.Drawing.Point(36, 49)
        Me.lblLowestUnservedPriority.Name = "lblLowestUnservedPriority"
        Me.lblLowestUnservedPriority.Size = New System.Drawing.Size(132, 16)
        Me.lblLowestUnservedPriority.TabIndex = 19
        Me.lblLowestUnservedPriority.Text = "Lowest Unserved Priority"
        Me.lblLowestUnservedPriority.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudLowestUnservedPriority
        '
        Me.nudLowestUnservedPriority.Location = New System.Drawing.Point(171, 48)
        Me.nudLowestUnservedPriority.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudLowestUnservedPriority.Name = "nudLowestUnservedPriority"
        Me.nudLowestUnservedPriority.Size = New System.Drawing.Size(47, 20)
        Me.nudLowestUnservedPriority.TabIndex = 3
        Me.nudLowestUnservedPriority.Tag = "LowestUnservedPriority"
        Me.nudLowestUnservedPriority.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudLowestUnservedPriority.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'chkIncludeVOCDocument
        '
        Me.chkIncludeVOCDocument.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIncludeVOCDocument.Location = New System.Drawing.Point(238, 48)
        Me.chkIncludeVOCDocument.Name = "chkIncludeVOCDocument"
        Me.chkIncludeVOCDocument.Size = New System.Drawing.Size(168, 16)
        Me.chkIncludeVOCDocument.TabIndex = 4
        Me.chkIncludeVOCDocument.Tag = "IncludeVOCDocument"
        Me.chkIncludeVOCDocument.Text = "Include VOC Document"
        '
        'uccExpirationDate
        '
        Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccExpirationDate.Appearance = Appearance1
        Me.uccExpirationDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccExpirationDate.DateButtons.Add(DateButton1)
        Me.uccExpirationDate.Format = "MM/dd/yyyy"
        Me.uccExpirationDate.Location = New System.Drawing.Point(321, 20)
        Me.uccExpirationDate.Name = "uccExpirationDate"
        Me.uccExpirationDate.NonAutoSizeHeight = 24
        Me.uccExpirationDate.NullDateLabel = ""
        Me.uccExpirationDate.Size = New System.Drawing.Size(88, 21)
        Me.uccExpirationDate.TabIndex = 2
        Me.uccExpirationDate.Tag = "ExpirationDate"
        Me.uccExpirationDate.Value = resources.GetObject("uccExpirationDate.Value")
        '
        'lblExpirationDate
        '
        Me.lblExpirationDate.Location = New System.Drawing.Point(226, 23)
        Me.lblExpirationDate.Name = "lblExpirationDate"
        Me.lblExpirationDate.Size = New System.Drawing.Size(87, 16)
        Me.lblExpirationDate.TabIndex = 15
        Me.lblExpirationDate.Text = "Expiration Date"
        Me.lblExpirationDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccEffectiveDate
        '
        Appearance2.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance2.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccEffectiveDate.Appearance = Appearance2
        Me.uccEffectiveDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEffectiveDate.DateButtons.Add(DateButton2)
        Me.uccEffectiveDate.Format = "MM/dd/yyyy"
        Me.uccEffectiveDate.Location = New System.Drawing.Point(130, 20)
        Me.uccEffectiveDate.Name = "uccEffectiveDate"
        Me.uccEffectiveDate.NonAutoSizeHeight = 24
        Me.uccEffectiveDate.NullDateLabel = ""
        Me.uccEffectiveDate.Size = New System.Drawing.Size(88, 21)
        Me.uccEffectiveDate.TabIndex = 1
        Me.uccEffectiveDate.Tag = "EffectiveDate"
        Me.uccEffectiveDate.Value = resources.GetObject("uccEffectiveDate.Value")
        '
        'lblEffectiveDate
        '
        Me.lblEffectiveDate.Location = New System.Drawing.Point(33, 23)
        Me.lblEffectiveDate.Name = "lblEffectiveDate"
        Me.lblEffectiveDate.Size = New System.Drawing.Size(87, 16)
        Me.lblEffectiveDate.TabIndex = 13
        Me.lblEffectiveDate.Text = "Effective Date"
        Me.lblEffectiveDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpWaitingListCriteria
        '
        Me.grpWaitingListCriteria.Controls.Add(Me.dgvWaitingListCriteria)
        Me.grpWaitingListCriteria.Location = New System.Drawing.Point(8, 109)
        Me.grpWaitingListCriteria.Name = "grpWaitingListCriteria"
        Me.grpWaitingListCriteria.Size = New System.Drawing.Size(469, 299)
        Me.grpWaitingListCriteria.TabIndex = 23
        Me.grpWaitingListCriteria.TabStop = False
        Me.grpWaitingListCriteria.Text = "Waiting List Criteria"
        '
        'dgvWaitingListCriteria
        '
        Me.dgvWaitingListCriteria.AllowUserToResizeColumns = True
        Me.dgvWaitingListCriteria.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvWaitingListCriteria.EditColor = System.Drawing.SystemColors.Window
        Me.dgvWaitingListCriteria.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.dgvWaitingListCriteria.Location = New System.Drawing.Point(7, 20)
        Me.dgvWaitingListCriteria.Name = "dgvWaitingListCriteria"
        Me.dgvWaitingListCriteria.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvWaitingListCriteria.Size = New System.Drawing.Size(456, 273)
        Me.dgvWaitingListCriteria.TabIndex = 5
        Me.dgvWaitingListCriteria.Tag = "WaitingListCriteriaDataGrid"
        '
        'frmUpdateWaitingListProfile
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(489, 448)
        Me.Controls.Add(Me.grpWaitingListCriteria)
        Me.Controls.Add(Me.grpWaitingListProfile)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateWaitingListProfile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmUpdateWaitingListProfile"
        Me.grpWaitingListProfile.ResumeLayout(False)
        Me.grpWaitingListProfile.PerformLayout()
        CType(Me.nudLowestUnservedPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccExpirationDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWaitingListCriteria.ResumeLayout(False)
        CType(Me.dgvWaitingListCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
