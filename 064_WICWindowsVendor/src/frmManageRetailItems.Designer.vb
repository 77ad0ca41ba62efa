<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManageRetailItems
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManageRetailItems))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.grpRetailItems = New WIC.Windows.Common.GroupBoxControl
        Me.dgvRetailItems = New WIC.Windows.Common.EditableDataGridView
        Me.cboFoodCategory = New System.Windows.Forms.ComboBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblFoodCategory = New WIC.Windows.Common.LabelControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.colDistributionItem = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.colRetailItemID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSize = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colActive = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colDelete = New System.Windows.Forms.DataGridViewButtonColumn
        Me.grpRetailItems.SuspendLayout()
        CType(Me.dgvRetailItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpRetailItems
        '
        Me.grpRetailItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpRetailItems.Controls.Add(Me.dgvRetailItems)
        Me.grpRetailItems.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpRetailItems.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpRetailItems.Location = New System.Drawing.Point(12, 50)
        Me.grpRetailItems.Name = "grpRetailItems"
        Me.grpRetailItems.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpRetailItems.Size = New System.Drawing.Size(766, 378)
        Me.grpRetailItems.TabIndex = 2
        Me.grpRetailItems.Text = "Retail Items from Inventory"
        '
        'dgvRetailItems
        '
        Me.dgvRetailItems.AllowUserToDeleteRows = False
        Me.dgvRetailItems.AllowUserToResizeColumns = True
        Me.dgvRetailItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRetailItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvRetailItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRetailItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDistributionItem, Me.colRetailItemID, Me.colDescription, Me.colSize, Me.colActive, Me.colDelete})
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRetailItems.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgvRetailItems.EditColor = System.Drawing.SystemColors.Window
        Me.dgvRetailItems.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.dgvRetailItems.Location = New System.Drawing.Point(25, 27)
        Me.dgvRetailItems.Name = "dgvRetailItems"
        Me.dgvRetailItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvRetailItems.Size = New System.Drawing.Size(714, 330)
        Me.dgvRetailItems.TabIndex = 1
        '
        'cboFoodCategory
        '
        Me.cboFoodCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFoodCategory.FormattingEnabled = True
        Me.cboFoodCategory.Location = New System.Drawing.Point(141, 15)
        Me.cboFoodCategory.Name = "cboFoodCategory"
        Me.cboFoodCategory.Size = New System.Drawing.Size(259, 21)
        Me.cboFoodCategory.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(618, 445)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "OK"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.CausesValidation = False
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(704, 445)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Cancel"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblFoodCategory
        '
        Me.lblFoodCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblFoodCategory.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblFoodCategory.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblFoodCategory.Location = New System.Drawing.Point(12, 16)
        Me.lblFoodCategory.Name = "lblFoodCategory"
        Me.lblFoodCategory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFoodCategory.Size = New System.Drawing.Size(123, 20)
        Me.lblFoodCategory.TabIndex = 6
        Me.lblFoodCategory.Text = "Base Food Category"
        Me.lblFoodCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'colDistributionItem
        '
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colDistributionItem.DefaultCellStyle = DataGridViewCellStyle14
        Me.colDistributionItem.HeaderText = "Distribution Item"
        Me.colDistributionItem.Name = "colDistributionItem"
        Me.colDistributionItem.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDistributionItem.Width = 260
        '
        'colRetailItemID
        '
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colRetailItemID.DefaultCellStyle = DataGridViewCellStyle15
        Me.colRetailItemID.HeaderText = "RetailItemID"
        Me.colRetailItemID.Name = "colRetailItemID"
        Me.colRetailItemID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colRetailItemID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colRetailItemID.Visible = False
        Me.colRetailItemID.Width = 5
        '
        'colDescription
        '
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colDescription.DefaultCellStyle = DataGridViewCellStyle23
        Me.colDescription.HeaderText = "Retail Item Description"
        Me.colDescription.MaxInputLength = 60
        Me.colDescription.Name = "colDescription"
        Me.colDescription.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDescription.Width = 260
        '
        'colSize
        '
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.NullValue = Nothing
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colSize.DefaultCellStyle = DataGridViewCellStyle24
        Me.colSize.HeaderText = "Size"
        Me.colSize.Name = "colSize"
        Me.colSize.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colSize.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colSize.Width = 50
        '
        'colActive
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.NullValue = False
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colActive.DefaultCellStyle = DataGridViewCellStyle16
        Me.colActive.FalseValue = "N"
        Me.colActive.HeaderText = "Active"
        Me.colActive.IndeterminateValue = "Y"
        Me.colActive.Name = "colActive"
        Me.colActive.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colActive.TrueValue = "Y"
        Me.colActive.Width = 40
        '
        'colDelete
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colDelete.DefaultCellStyle = DataGridViewCellStyle17
        Me.colDelete.HeaderText = ""
        Me.colDelete.Name = "colDelete"
        Me.colDelete.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDelete.Text = "Delete"
        Me.colDelete.UseColumnTextForButtonValue = True
        '
        'frmManageRetailItems
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(794, 481)
        Me.Controls.Add(Me.lblFoodCategory)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.cboFoodCategory)
        Me.Controls.Add(Me.grpRetailItems)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManageRetailItems"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage Retail Items"
        Me.grpRetailItems.ResumeLayout(False)
        CType(Me.dgvRetailItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpRetailItems As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents dgvRetailItems As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents cboFoodCategory As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblFoodCategory As WIC.Windows.Common.LabelControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents colDistributionItem As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colRetailItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSize As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colActive As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colDelete As System.Windows.Forms.DataGridViewButtonColumn
End Class
