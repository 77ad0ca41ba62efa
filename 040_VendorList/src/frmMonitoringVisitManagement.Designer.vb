<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMonitoringVisitManagement
    Inherits DRALENIA.BPDS.Windows.Forms.Form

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
        Me.btnSchedule = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblPeerGroups = New System.Windows.Forms.Label()
        Me.dgvVendors = New System.Windows.Forms.DataGridView()
        Me.lblVendors = New System.Windows.Forms.Label()
        Me.cboVendors = New System.Windows.Forms.ComboBox()
        Me.lblGeographicArea = New System.Windows.Forms.Label()
        Me.cboGeographicAreas = New System.Windows.Forms.ComboBox()
        Me.lblMonitoringResource = New System.Windows.Forms.Label()
        Me.cboMonitoringResources = New System.Windows.Forms.ComboBox()
        Me.cboPeerGroups = New System.Windows.Forms.ComboBox()
        Me.lblCounty = New System.Windows.Forms.Label()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.cboZip = New System.Windows.Forms.ComboBox()
        Me.cboCounties = New System.Windows.Forms.ComboBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        CType(Me.dgvVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSchedule
        '
        Me.btnSchedule.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSchedule.Location = New System.Drawing.Point(772, 426)
        Me.btnSchedule.Name = "btnSchedule"
        Me.btnSchedule.Size = New System.Drawing.Size(152, 23)
        Me.btnSchedule.TabIndex = 2
        Me.btnSchedule.Text = "&Schedule Monitoring Visits"
        Me.btnSchedule.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(930, 426)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblPeerGroups
        '
        Me.lblPeerGroups.AutoSize = True
        Me.lblPeerGroups.Location = New System.Drawing.Point(6, 16)
        Me.lblPeerGroups.Name = "lblPeerGroups"
        Me.lblPeerGroups.Size = New System.Drawing.Size(61, 13)
        Me.lblPeerGroups.TabIndex = 3
        Me.lblPeerGroups.Text = "Peer Group"
        '
        'dgvVendors
        '
        Me.dgvVendors.AllowUserToAddRows = False
        Me.dgvVendors.AllowUserToDeleteRows = False
        Me.dgvVendors.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvVendors.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvVendors.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgvVendors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVendors.Location = New System.Drawing.Point(10, 19)
        Me.dgvVendors.Name = "dgvVendors"
        Me.dgvVendors.ReadOnly = True
        Me.dgvVendors.RowHeadersVisible = False
        Me.dgvVendors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvVendors.Size = New System.Drawing.Size(970, 303)
        Me.dgvVendors.StandardTab = True
        Me.dgvVendors.TabIndex = 20
        '
        'lblVendors
        '
        Me.lblVendors.AutoSize = True
        Me.lblVendors.Location = New System.Drawing.Point(195, 16)
        Me.lblVendors.Name = "lblVendors"
        Me.lblVendors.Size = New System.Drawing.Size(41, 13)
        Me.lblVendors.TabIndex = 121
        Me.lblVendors.Text = "Vendor"
        '
        'cboVendors
        '
        Me.cboVendors.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVendors.FormattingEnabled = True
        Me.cboVendors.Items.AddRange(New Object() {"< All Vendors >"})
        Me.cboVendors.Location = New System.Drawing.Point(198, 37)
        Me.cboVendors.MaxDropDownItems = 15
        Me.cboVendors.Name = "cboVendors"
        Me.cboVendors.Size = New System.Drawing.Size(267, 21)
        Me.cboVendors.TabIndex = 11
        '
        'lblGeographicArea
        '
        Me.lblGeographicArea.AutoSize = True
        Me.lblGeographicArea.Location = New System.Drawing.Point(487, 16)
        Me.lblGeographicArea.Name = "lblGeographicArea"
        Me.lblGeographicArea.Size = New System.Drawing.Size(87, 13)
        Me.lblGeographicArea.TabIndex = 123
        Me.lblGeographicArea.Text = "Geographic Area"
        '
        'cboGeographicAreas
        '
        Me.cboGeographicAreas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGeographicAreas.FormattingEnabled = True
        Me.cboGeographicAreas.Items.AddRange(New Object() {"< All Areas >"})
        Me.cboGeographicAreas.Location = New System.Drawing.Point(490, 37)
        Me.cboGeographicAreas.MaxDropDownItems = 15
        Me.cboGeographicAreas.Name = "cboGeographicAreas"
        Me.cboGeographicAreas.Size = New System.Drawing.Size(266, 21)
        Me.cboGeographicAreas.TabIndex = 15
        '
        'lblMonitoringResource
        '
        Me.lblMonitoringResource.AutoSize = True
        Me.lblMonitoringResource.Location = New System.Drawing.Point(783, 16)
        Me.lblMonitoringResource.Name = "lblMonitoringResource"
        Me.lblMonitoringResource.Size = New System.Drawing.Size(105, 13)
        Me.lblMonitoringResource.TabIndex = 125
        Me.lblMonitoringResource.Text = "Monitoring Resource"
        '
        'cboMonitoringResources
        '
        Me.cboMonitoringResources.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonitoringResources.FormattingEnabled = True
        Me.cboMonitoringResources.Items.AddRange(New Object() {"< All Monitors >"})
        Me.cboMonitoringResources.Location = New System.Drawing.Point(786, 37)
        Me.cboMonitoringResources.MaxDropDownItems = 15
        Me.cboMonitoringResources.Name = "cboMonitoringResources"
        Me.cboMonitoringResources.Size = New System.Drawing.Size(182, 21)
        Me.cboMonitoringResources.TabIndex = 16
        '
        'cboPeerGroups
        '
        Me.cboPeerGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPeerGroups.FormattingEnabled = True
        Me.cboPeerGroups.Items.AddRange(New Object() {"< All Peer Groups >"})
        Me.cboPeerGroups.Location = New System.Drawing.Point(9, 37)
        Me.cboPeerGroups.MaxDropDownItems = 15
        Me.cboPeerGroups.Name = "cboPeerGroups"
        Me.cboPeerGroups.Size = New System.Drawing.Size(162, 21)
        Me.cboPeerGroups.TabIndex = 10
        '
        'lblCounty
        '
        Me.lblCounty.AutoSize = True
        Me.lblCounty.Location = New System.Drawing.Point(612, 16)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(40, 13)
        Me.lblCounty.TabIndex = 127
        Me.lblCounty.Text = "County"
        '
        'lblZip
        '
        Me.lblZip.AutoSize = True
        Me.lblZip.Location = New System.Drawing.Point(487, 16)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(24, 13)
        Me.lblZip.TabIndex = 128
        Me.lblZip.Text = "ZIP"
        '
        'cboZip
        '
        Me.cboZip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboZip.FormattingEnabled = True
        Me.cboZip.Items.AddRange(New Object() {"< All ZIPS >"})
        Me.cboZip.Location = New System.Drawing.Point(490, 37)
        Me.cboZip.MaxDropDownItems = 15
        Me.cboZip.Name = "cboZip"
        Me.cboZip.Size = New System.Drawing.Size(105, 21)
        Me.cboZip.TabIndex = 13
        '
        'cboCounties
        '
        Me.cboCounties.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCounties.FormattingEnabled = True
        Me.cboCounties.Items.AddRange(New Object() {"< All Counties >"})
        Me.cboCounties.Location = New System.Drawing.Point(615, 37)
        Me.cboCounties.MaxDropDownItems = 15
        Me.cboCounties.Name = "cboCounties"
        Me.cboCounties.Size = New System.Drawing.Size(141, 21)
        Me.cboCounties.TabIndex = 14
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblPeerGroups)
        Me.GroupBox1.Controls.Add(Me.cboCounties)
        Me.GroupBox1.Controls.Add(Me.cboVendors)
        Me.GroupBox1.Controls.Add(Me.cboZip)
        Me.GroupBox1.Controls.Add(Me.lblVendors)
        Me.GroupBox1.Controls.Add(Me.lblZip)
        Me.GroupBox1.Controls.Add(Me.cboGeographicAreas)
        Me.GroupBox1.Controls.Add(Me.lblCounty)
        Me.GroupBox1.Controls.Add(Me.lblGeographicArea)
        Me.GroupBox1.Controls.Add(Me.cboPeerGroups)
        Me.GroupBox1.Controls.Add(Me.cboMonitoringResources)
        Me.GroupBox1.Controls.Add(Me.lblMonitoringResource)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(993, 67)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter Criteria"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.dgvVendors)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 85)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(993, 333)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Vendor"
        '
        'frmMonitoringVisitManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(1017, 462)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSchedule)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMonitoringVisitManagement"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Management Monitoring Visits"
        CType(Me.dgvVendors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSchedule As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblPeerGroups As System.Windows.Forms.Label
    Friend WithEvents dgvVendors As System.Windows.Forms.DataGridView
    Friend WithEvents lblVendors As System.Windows.Forms.Label
    Friend WithEvents cboVendors As System.Windows.Forms.ComboBox
    Friend WithEvents lblGeographicArea As System.Windows.Forms.Label
    Friend WithEvents cboGeographicAreas As System.Windows.Forms.ComboBox
    Friend WithEvents lblMonitoringResource As System.Windows.Forms.Label
    Friend WithEvents cboMonitoringResources As System.Windows.Forms.ComboBox
    Friend WithEvents cboPeerGroups As System.Windows.Forms.ComboBox
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents cboZip As System.Windows.Forms.ComboBox
    Friend WithEvents cboCounties As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
