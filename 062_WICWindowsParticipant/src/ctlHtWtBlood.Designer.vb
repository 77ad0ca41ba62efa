<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlHtWtBlood

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tabHtWtBlood As System.Windows.Forms.TabControl
    Friend WithEvents tpHeightWeight As System.Windows.Forms.TabPage
    Friend WithEvents tpBlood As System.Windows.Forms.TabPage
    Friend WithEvents dgvHeightWeight As System.Windows.Forms.DataGridView
    Friend WithEvents dgvBlood As System.Windows.Forms.DataGridView
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnGrowthGrid As System.Windows.Forms.Button
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabHtWtBlood = New System.Windows.Forms.TabControl
        Me.tpHeightWeight = New System.Windows.Forms.TabPage
        Me.tpBlood = New System.Windows.Forms.TabPage
        Me.dgvHeightWeight = New System.Windows.Forms.DataGridView
        Me.dgvBlood = New System.Windows.Forms.DataGridView
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnGrowthGrid = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.tabHtWtBlood.SuspendLayout()
        Me.tpHeightWeight.SuspendLayout()
        Me.tpBlood.SuspendLayout()
        CType(Me.dgvHeightWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvBlood, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabHtWtBlood
        '
        Me.tabHtWtBlood.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabHtWtBlood.Controls.Add(Me.tpHeightWeight)
        Me.tabHtWtBlood.Controls.Add(Me.tpBlood)
        Me.tabHtWtBlood.Location = New System.Drawing.Point(8, 8)
        Me.tabHtWtBlood.Name = "tabHtWtBlood"
        Me.tabHtWtBlood.SelectedIndex = 0
        Me.tabHtWtBlood.Size = New System.Drawing.Size(464, 288)
        Me.tabHtWtBlood.TabIndex = 0
        '
        'tpHeightWeight
        '
        Me.tpHeightWeight.Controls.Add(Me.dgvHeightWeight)
        Me.tpHeightWeight.Name = "tpHeightWeight"
        Me.tpHeightWeight.Text = "Height/Weight"
        '
        'tpBlood
        '
        Me.tpBlood.Controls.Add(Me.dgvBlood)
        Me.tpBlood.Name = "tpBlood"
        Me.tpBlood.Text = "Blood"
        '
        'dgvHeightWeight
        '
        Me.dgvHeightWeight.AllowUserToAddRows = False
        Me.dgvHeightWeight.AllowUserToDeleteRows = False
        Me.dgvHeightWeight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvHeightWeight.MultiSelect = False
        Me.dgvHeightWeight.Name = "dgvHeightWeight"
        Me.dgvHeightWeight.ReadOnly = True
        Me.dgvHeightWeight.RowHeadersVisible = False
        Me.dgvHeightWeight.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvHeightWeight.TabIndex = 0
        Me.dgvHeightWeight.Columns.Add("MeasurementDate", "Measurement Date")
        Me.dgvHeightWeight.Columns.Add("LengthHeight", "Length/Height")
        Me.dgvHeightWeight.Columns.Add("Weight", "Weight")
        '
        'dgvBlood
        '
        Me.dgvBlood.AllowUserToAddRows = False
        Me.dgvBlood.AllowUserToDeleteRows = False
        Me.dgvBlood.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvBlood.MultiSelect = False
        Me.dgvBlood.Name = "dgvBlood"
        Me.dgvBlood.ReadOnly = True
        Me.dgvBlood.RowHeadersVisible = False
        Me.dgvBlood.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvBlood.TabIndex = 0
        Me.dgvBlood.Columns.Add("ResultDate", "Result Date")
        Me.dgvBlood.Columns.Add("Hemoglobin", "Hemoglobin")
        Me.dgvBlood.Columns.Add("Hematocrit", "Hematocrit")
        '
        'btnGrowthGrid
        '
        Me.btnGrowthGrid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGrowthGrid.Location = New System.Drawing.Point(8, 304)
        Me.btnGrowthGrid.Name = "btnGrowthGrid"
        Me.btnGrowthGrid.Size = New System.Drawing.Size(96, 24)
        Me.btnGrowthGrid.TabIndex = 3
        Me.btnGrowthGrid.Text = "&Growth Grid"
        Me.btnGrowthGrid.Visible = False
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(316, 304)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 24)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add"
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Location = New System.Drawing.Point(397, 304)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 24)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit"
        '
        'ctlHtWtBlood
        '
        Me.Controls.Add(Me.tabHtWtBlood)
        Me.Controls.Add(Me.btnGrowthGrid)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Name = "ctlHtWtBlood"
        Me.Size = New System.Drawing.Size(736, 336)
        Me.tabHtWtBlood.ResumeLayout(False)
        Me.tpHeightWeight.ResumeLayout(False)
        Me.tpBlood.ResumeLayout(False)
        CType(Me.dgvHeightWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvBlood, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
