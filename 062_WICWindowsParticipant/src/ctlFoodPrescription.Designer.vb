<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlFoodPrescription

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

    Friend WithEvents grpFoodPrescriptions As System.Windows.Forms.GroupBox
    Friend WithEvents dgvPrescriptions As System.Windows.Forms.DataGridView
    Friend WithEvents colPrescriptionDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colItems As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpFoodPrescriptions = New System.Windows.Forms.GroupBox
        Me.dgvPrescriptions = New System.Windows.Forms.DataGridView
        Me.colPrescriptionDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colItems = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpFoodPrescriptions.SuspendLayout()
        CType(Me.dgvPrescriptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpFoodPrescriptions
        '
        Me.grpFoodPrescriptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFoodPrescriptions.Controls.Add(Me.dgvPrescriptions)
        Me.grpFoodPrescriptions.Location = New System.Drawing.Point(8, 8)
        Me.grpFoodPrescriptions.Name = "grpFoodPrescriptions"
        Me.grpFoodPrescriptions.Size = New System.Drawing.Size(464, 288)
        Me.grpFoodPrescriptions.TabIndex = 0
        Me.grpFoodPrescriptions.TabStop = False
        Me.grpFoodPrescriptions.Text = "Food Prescriptions"
        '
        'dgvPrescriptions
        '
        Me.dgvPrescriptions.AllowUserToAddRows = False
        Me.dgvPrescriptions.AllowUserToDeleteRows = False
        Me.dgvPrescriptions.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colPrescriptionDate, Me.colItems})
        Me.dgvPrescriptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPrescriptions.MultiSelect = False
        Me.dgvPrescriptions.Name = "dgvPrescriptions"
        Me.dgvPrescriptions.ReadOnly = True
        Me.dgvPrescriptions.RowHeadersVisible = False
        Me.dgvPrescriptions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPrescriptions.TabIndex = 0
        '
        'colPrescriptionDate
        '
        Me.colPrescriptionDate.HeaderText = "Effective Date"
        Me.colPrescriptionDate.Name = "colPrescriptionDate"
        Me.colPrescriptionDate.Width = 120
        '
        'colItems
        '
        Me.colItems.HeaderText = "Food Items"
        Me.colItems.Name = "colItems"
        Me.colItems.Width = 120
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
        'ctlFoodPrescription
        '
        Me.Controls.Add(Me.grpFoodPrescriptions)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Name = "ctlFoodPrescription"
        Me.Size = New System.Drawing.Size(736, 336)
        Me.grpFoodPrescriptions.ResumeLayout(False)
        CType(Me.dgvPrescriptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
