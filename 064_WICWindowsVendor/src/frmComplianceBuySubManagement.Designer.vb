Imports WIC.Windows.Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComplianceBuySubManagement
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
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.dgvPeople = New WIC.Windows.Common.EditableDataGridView
        Me.colKey = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colFirstName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMiddleInitial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLastName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDelete = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colInUse = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.dgvPeople, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvPeople
        '
        Me.dgvPeople.AllowUserToDeleteRows = False
        Me.dgvPeople.AllowUserToResizeColumns = True
        Me.dgvPeople.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvPeople.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPeople.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colKey, Me.colFirstName, Me.colMiddleInitial, Me.colLastName, Me.colDelete, Me.colInUse})
        Me.dgvPeople.EditColor = System.Drawing.SystemColors.Window
        Me.dgvPeople.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.dgvPeople.Location = New System.Drawing.Point(12, 12)
        Me.dgvPeople.Name = "dgvPeople"
        Me.dgvPeople.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvPeople.Size = New System.Drawing.Size(593, 261)
        Me.dgvPeople.TabIndex = 0
        '
        'colKey
        '
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colKey.DefaultCellStyle = DataGridViewCellStyle20
        Me.colKey.HeaderText = "Key"
        Me.colKey.Name = "colKey"
        Me.colKey.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colKey.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colKey.Visible = False
        '
        'colFirstName
        '
        Me.colFirstName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colFirstName.DefaultCellStyle = DataGridViewCellStyle21
        Me.colFirstName.HeaderText = "First Name"
        Me.colFirstName.MaxInputLength = 20
        Me.colFirstName.Name = "colFirstName"
        Me.colFirstName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colFirstName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colMiddleInitial
        '
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colMiddleInitial.DefaultCellStyle = DataGridViewCellStyle22
        Me.colMiddleInitial.HeaderText = "MI"
        Me.colMiddleInitial.MaxInputLength = 1
        Me.colMiddleInitial.Name = "colMiddleInitial"
        Me.colMiddleInitial.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colMiddleInitial.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMiddleInitial.Width = 50
        '
        'colLastName
        '
        Me.colLastName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colLastName.DefaultCellStyle = DataGridViewCellStyle23
        Me.colLastName.HeaderText = "Last Name"
        Me.colLastName.MaxInputLength = 25
        Me.colLastName.Name = "colLastName"
        Me.colLastName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colLastName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colDelete
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colDelete.DefaultCellStyle = DataGridViewCellStyle24
        Me.colDelete.HeaderText = ""
        Me.colDelete.Name = "colDelete"
        Me.colDelete.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDelete.Text = "Delete"
        Me.colDelete.UseColumnTextForButtonValue = True
        Me.colDelete.Width = 75
        '
        'colInUse
        '
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colInUse.DefaultCellStyle = DataGridViewCellStyle25
        Me.colInUse.HeaderText = "InUse"
        Me.colInUse.Name = "colInUse"
        Me.colInUse.ReadOnly = True
        Me.colInUse.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colInUse.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInUse.Visible = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(449, 287)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(530, 287)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmComplianceBuySubManagement
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(617, 322)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.dgvPeople)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(625, 349)
        Me.Name = "frmComplianceBuySubManagement"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.dgvPeople, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvPeople As EditableDataGridView
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents colKey As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFirstName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMiddleInitial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLastName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDelete As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colInUse As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
