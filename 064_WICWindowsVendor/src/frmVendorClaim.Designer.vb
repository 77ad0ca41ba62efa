<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVendorClaim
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
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVendorClaim))
        Me.uccClaimDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gbViolations = New System.Windows.Forms.GroupBox()
        Me.dgvViolations = New System.Windows.Forms.DataGridView()
        Me.SelectCheckbox = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ViolationDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ViolationID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.uccClaimDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbViolations.SuspendLayout()
        CType(Me.dgvViolations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uccClaimDate
        '
        Me.uccClaimDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccClaimDate.DateButtons.Add(DateButton1)
        Me.uccClaimDate.Location = New System.Drawing.Point(186, 12)
        Me.uccClaimDate.Name = "uccClaimDate"
        Me.uccClaimDate.NonAutoSizeHeight = 24
        Me.uccClaimDate.NullDateLabel = ""
        Me.uccClaimDate.Size = New System.Drawing.Size(102, 21)
        Me.uccClaimDate.TabIndex = 0
        Me.uccClaimDate.Tag = "ClaimDate"
        Me.uccClaimDate.Value = resources.GetObject("uccClaimDate.Value")
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(122, 20)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(30, 13)
        Me.lblDate.TabIndex = 1
        Me.lblDate.Text = "Date"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(554, 345)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(449, 344)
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
        'gbViolations
        '
        Me.gbViolations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbViolations.Controls.Add(Me.dgvViolations)
        Me.gbViolations.Location = New System.Drawing.Point(12, 39)
        Me.gbViolations.Name = "gbViolations"
        Me.gbViolations.Size = New System.Drawing.Size(617, 299)
        Me.gbViolations.TabIndex = 2
        Me.gbViolations.TabStop = False
        Me.gbViolations.Text = "Associated Violations"
        '
        'dgvViolations
        '
        Me.dgvViolations.AllowUserToAddRows = False
        Me.dgvViolations.AllowUserToDeleteRows = False
        Me.dgvViolations.AllowUserToResizeRows = False
        Me.dgvViolations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvViolations.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvViolations.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvViolations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvViolations.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SelectCheckbox, Me.ViolationDate, Me.Description, Me.ViolationID})
        Me.dgvViolations.Location = New System.Drawing.Point(6, 19)
        Me.dgvViolations.MultiSelect = False
        Me.dgvViolations.Name = "dgvViolations"
        Me.dgvViolations.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvViolations.Size = New System.Drawing.Size(605, 270)
        Me.dgvViolations.TabIndex = 3
        Me.dgvViolations.Tag = "Violations"
        '
        'SelectCheckbox
        '
        Me.SelectCheckbox.FillWeight = 26.1324!
        Me.SelectCheckbox.HeaderText = ""
        Me.SelectCheckbox.Name = "SelectCheckbox"
        Me.SelectCheckbox.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'ViolationDate
        '
        Me.ViolationDate.DataPropertyName = "OccurredDate"
        Me.ViolationDate.FillWeight = 136.9338!
        Me.ViolationDate.HeaderText = "Date"
        Me.ViolationDate.Name = "ViolationDate"
        Me.ViolationDate.ReadOnly = True
        '
        'Description
        '
        Me.Description.DataPropertyName = "Description"
        Me.Description.FillWeight = 136.9338!
        Me.Description.HeaderText = "Description"
        Me.Description.Name = "Description"
        '
        'ViolationID
        '
        Me.ViolationID.DataPropertyName = "VIOLATIONID"
        Me.ViolationID.HeaderText = "ViolationID"
        Me.ViolationID.Name = "ViolationID"
        Me.ViolationID.ReadOnly = True
        Me.ViolationID.Visible = False
        '
        'frmVendorClaim
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(641, 380)
        Me.Controls.Add(Me.gbViolations)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.uccClaimDate)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(647, 408)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Name = "frmVendorClaim"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmVendorClaim"
        CType(Me.uccClaimDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbViolations.ResumeLayout(False)
        CType(Me.dgvViolations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents uccClaimDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gbViolations As System.Windows.Forms.GroupBox
    Friend WithEvents dgvViolations As System.Windows.Forms.DataGridView
    Friend WithEvents SelectCheckbox As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ViolationDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ViolationID As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
