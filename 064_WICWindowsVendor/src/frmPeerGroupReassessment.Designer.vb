<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPeerGroupReassessment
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.btnReassess = New System.Windows.Forms.Button
        Me.dgvVendors = New WIC.Windows.Common.EditableDataGridView
        Me.colVendorID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colStamp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colVendor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colChange = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colCurrentGroup = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNewGroup = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnShowDetails = New System.Windows.Forms.Button
        Me.uccEffectiveDate = New WIC.Windows.Common.CalendarControl
        Me.lblEffectiveDate = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.chkNotificationLetters = New System.Windows.Forms.CheckBox
        Me.btnGenerateReport = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.dgvVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnReassess
        '
        Me.btnReassess.Location = New System.Drawing.Point(12, 12)
        Me.btnReassess.Name = "btnReassess"
        Me.btnReassess.Size = New System.Drawing.Size(150, 23)
        Me.btnReassess.TabIndex = 0
        Me.btnReassess.Text = "&Reassess Peer Groups"
        Me.btnReassess.UseVisualStyleBackColor = True
        '
        'dgvVendors
        '
        Me.dgvVendors.AllowNavigationOut = False
        Me.dgvVendors.AllowUserToAddRows = False
        Me.dgvVendors.AllowUserToDeleteRows = False
        Me.dgvVendors.AllowUserToResizeRows = False
        Me.dgvVendors.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvVendors.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvVendors.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colVendorID, Me.colStamp, Me.colVendor, Me.colChange, Me.colCurrentGroup, Me.colNewGroup})
        Me.dgvVendors.Location = New System.Drawing.Point(12, 41)
        Me.dgvVendors.MaximumSize = New System.Drawing.Size(663, 236)
        Me.dgvVendors.MinimumSize = New System.Drawing.Size(663, 236)
        Me.dgvVendors.MultiSelect = False
        Me.dgvVendors.Name = "dgvVendors"
        Me.dgvVendors.RowHeadersVisible = False
        Me.dgvVendors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvVendors.ShowCellToolTips = False
        Me.dgvVendors.Size = New System.Drawing.Size(663, 236)
        Me.dgvVendors.StandardTab = True
        Me.dgvVendors.SuppressDataErrors = False
        Me.dgvVendors.TabIndex = 1
        '
        'colVendorID
        '
        Me.colVendorID.DataPropertyName = "VendorID"
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.colVendorID.DefaultCellStyle = DataGridViewCellStyle1
        Me.colVendorID.HeaderText = "Vendor ID"
        Me.colVendorID.Name = "colVendorID"
        Me.colVendorID.ReadOnly = True
        Me.colVendorID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colVendorID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colVendorID.Width = 90
        '
        'colStamp
        '
        Me.colStamp.DataPropertyName = "StampNumber"
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        Me.colStamp.DefaultCellStyle = DataGridViewCellStyle2
        Me.colStamp.HeaderText = "Stamp Number"
        Me.colStamp.Name = "colStamp"
        Me.colStamp.ReadOnly = True
        Me.colStamp.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colStamp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colStamp.Width = 90
        '
        'colVendor
        '
        Me.colVendor.DataPropertyName = "Vendor"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        Me.colVendor.DefaultCellStyle = DataGridViewCellStyle3
        Me.colVendor.HeaderText = "Vendor"
        Me.colVendor.MinimumWidth = 100
        Me.colVendor.Name = "colVendor"
        Me.colVendor.ReadOnly = True
        Me.colVendor.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colVendor.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colVendor.Width = 155
        '
        'colChange
        '
        Me.colChange.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colChange.DataPropertyName = "Update"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.NullValue = "True"
        Me.colChange.DefaultCellStyle = DataGridViewCellStyle4
        Me.colChange.FalseValue = "False"
        Me.colChange.HeaderText = "Update"
        Me.colChange.Name = "colChange"
        Me.colChange.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colChange.TrueValue = "True"
        Me.colChange.Width = 48
        '
        'colCurrentGroup
        '
        Me.colCurrentGroup.DataPropertyName = "CurrentPeerGroup"
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        Me.colCurrentGroup.DefaultCellStyle = DataGridViewCellStyle5
        Me.colCurrentGroup.HeaderText = "Current Peer Group"
        Me.colCurrentGroup.MinimumWidth = 100
        Me.colCurrentGroup.Name = "colCurrentGroup"
        Me.colCurrentGroup.ReadOnly = True
        Me.colCurrentGroup.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCurrentGroup.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colCurrentGroup.Width = 130
        '
        'colNewGroup
        '
        Me.colNewGroup.DataPropertyName = "SuggestedPeerGroup"
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        Me.colNewGroup.DefaultCellStyle = DataGridViewCellStyle6
        Me.colNewGroup.HeaderText = "Suggested Peer Group"
        Me.colNewGroup.MinimumWidth = 100
        Me.colNewGroup.Name = "colNewGroup"
        Me.colNewGroup.ReadOnly = True
        Me.colNewGroup.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colNewGroup.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colNewGroup.Width = 130
        '
        'btnShowDetails
        '
        Me.btnShowDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnShowDetails.Enabled = False
        Me.btnShowDetails.Location = New System.Drawing.Point(12, 313)
        Me.btnShowDetails.Name = "btnShowDetails"
        Me.btnShowDetails.Size = New System.Drawing.Size(100, 23)
        Me.btnShowDetails.TabIndex = 3
        Me.btnShowDetails.Text = "&Show Details"
        Me.btnShowDetails.UseVisualStyleBackColor = True
        '
        'uccEffectiveDate
        '
        Me.uccEffectiveDate.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.uccEffectiveDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEffectiveDate.DateButtons.Add(DateButton1)
        Me.uccEffectiveDate.Format = "MM/dd/yyyy"
        Me.uccEffectiveDate.Location = New System.Drawing.Point(366, 315)
        Me.uccEffectiveDate.Name = "uccEffectiveDate"
        Me.uccEffectiveDate.NonAutoSizeHeight = 20
        Me.uccEffectiveDate.NullDateLabel = ""
        Me.uccEffectiveDate.Size = New System.Drawing.Size(87, 21)
        Me.uccEffectiveDate.TabIndex = 6
        Me.uccEffectiveDate.Value = New Date(2011, 5, 4, 16, 53, 48, 0)
        '
        'lblEffectiveDate
        '
        Me.lblEffectiveDate.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblEffectiveDate.Location = New System.Drawing.Point(274, 315)
        Me.lblEffectiveDate.Name = "lblEffectiveDate"
        Me.lblEffectiveDate.Size = New System.Drawing.Size(86, 20)
        Me.lblEffectiveDate.TabIndex = 5
        Me.lblEffectiveDate.Text = "Effective Date"
        Me.lblEffectiveDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(521, 313)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(602, 313)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chkNotificationLetters
        '
        Me.chkNotificationLetters.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNotificationLetters.Location = New System.Drawing.Point(369, 283)
        Me.chkNotificationLetters.Name = "chkNotificationLetters"
        Me.chkNotificationLetters.Size = New System.Drawing.Size(270, 24)
        Me.chkNotificationLetters.TabIndex = 2
        Me.chkNotificationLetters.Text = "Communicate Peer Group Notification Letters"
        Me.chkNotificationLetters.UseVisualStyleBackColor = True
        '
        'btnGenerateReport
        '
        Me.btnGenerateReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGenerateReport.Enabled = False
        Me.btnGenerateReport.Location = New System.Drawing.Point(118, 313)
        Me.btnGenerateReport.Name = "btnGenerateReport"
        Me.btnGenerateReport.Size = New System.Drawing.Size(100, 23)
        Me.btnGenerateReport.TabIndex = 4
        Me.btnGenerateReport.Text = "&Generate Report"
        Me.btnGenerateReport.UseVisualStyleBackColor = True
        '
        'frmPeerGroupReassessment
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(689, 345)
        Me.Controls.Add(Me.btnGenerateReport)
        Me.Controls.Add(Me.chkNotificationLetters)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblEffectiveDate)
        Me.Controls.Add(Me.uccEffectiveDate)
        Me.Controls.Add(Me.btnShowDetails)
        Me.Controls.Add(Me.dgvVendors)
        Me.Controls.Add(Me.btnReassess)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPeerGroupReassessment"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Peer Group Reassessment"
        CType(Me.dgvVendors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnReassess As System.Windows.Forms.Button
    Friend WithEvents dgvVendors As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents btnShowDetails As System.Windows.Forms.Button
    Friend WithEvents uccEffectiveDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblEffectiveDate As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkNotificationLetters As System.Windows.Forms.CheckBox
    Friend WithEvents btnGenerateReport As System.Windows.Forms.Button
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents colVendorID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStamp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVendor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colChange As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colCurrentGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNewGroup As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
