<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaintainFoodPriceMultipliers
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnCancel = New WIC.Windows.Common.ButtonControl()
        Me.btnOK = New WIC.Windows.Common.ButtonControl()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpMaintainFoodPriceMultipliers = New WIC.Windows.Common.GroupBoxControl()
        Me.dgvMultipliers = New WIC.Windows.Common.EditableDataGridView()
        Me.cboFoodCategory = New WIC.Windows.Common.ComboBoxControl()
        Me.lblFoodCategory = New WIC.Windows.Common.LabelControl()
        Me.EDIT_PARENT = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.EDIT_MULTIPLIER = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EDIT_CHILD = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DeleteButton = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.grpMaintainFoodPriceMultipliers.SuspendLayout()
        CType(Me.dgvMultipliers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnCancel.Image = Nothing
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(704, 445)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnOK.Image = Nothing
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.Location = New System.Drawing.Point(618, 445)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpMaintainFoodPriceMultipliers
        '
        Me.grpMaintainFoodPriceMultipliers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpMaintainFoodPriceMultipliers.Controls.Add(Me.dgvMultipliers)
        Me.grpMaintainFoodPriceMultipliers.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpMaintainFoodPriceMultipliers.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpMaintainFoodPriceMultipliers.Location = New System.Drawing.Point(12, 50)
        Me.grpMaintainFoodPriceMultipliers.Name = "grpMaintainFoodPriceMultipliers"
        Me.grpMaintainFoodPriceMultipliers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpMaintainFoodPriceMultipliers.Size = New System.Drawing.Size(766, 378)
        Me.grpMaintainFoodPriceMultipliers.TabIndex = 2
        Me.grpMaintainFoodPriceMultipliers.Text = "Food Price Multipliers"
        '
        'dgvMultipliers
        '
        Me.dgvMultipliers.AllowUserToResizeColumns = True
        Me.dgvMultipliers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvMultipliers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMultipliers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EDIT_PARENT, Me.EDIT_MULTIPLIER, Me.EDIT_CHILD, Me.DeleteButton})
        Me.dgvMultipliers.EditColor = System.Drawing.SystemColors.Window
        Me.dgvMultipliers.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.dgvMultipliers.Location = New System.Drawing.Point(16, 27)
        Me.dgvMultipliers.Name = "dgvMultipliers"
        Me.dgvMultipliers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvMultipliers.ShowCellToolTips = False
        Me.dgvMultipliers.ShowEditingIcon = False
        Me.dgvMultipliers.ShowRowErrors = False
        Me.dgvMultipliers.Size = New System.Drawing.Size(734, 330)
        Me.dgvMultipliers.TabIndex = 1
        Me.dgvMultipliers.Tag = "Food Price Multipliers"
        '
        'cboFoodCategory
        '
        Me.cboFoodCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFoodCategory.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cboFoodCategory.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboFoodCategory.FormattingEnabled = True
        Me.cboFoodCategory.Location = New System.Drawing.Point(141, 15)
        Me.cboFoodCategory.Name = "cboFoodCategory"
        Me.cboFoodCategory.Size = New System.Drawing.Size(259, 21)
        Me.cboFoodCategory.TabIndex = 1
        '
        'lblFoodCategory
        '
        Me.lblFoodCategory.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblFoodCategory.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblFoodCategory.Location = New System.Drawing.Point(12, 16)
        Me.lblFoodCategory.Name = "lblFoodCategory"
        Me.lblFoodCategory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFoodCategory.Size = New System.Drawing.Size(123, 20)
        Me.lblFoodCategory.TabIndex = 5
        Me.lblFoodCategory.Text = "Base Food Category"
        Me.lblFoodCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EDIT_PARENT
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.EDIT_PARENT.DefaultCellStyle = DataGridViewCellStyle1
        Me.EDIT_PARENT.HeaderText = "EDIT_PARENT"
        Me.EDIT_PARENT.Name = "EDIT_PARENT"
        Me.EDIT_PARENT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'EDIT_MULTIPLIER
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.EDIT_MULTIPLIER.DefaultCellStyle = DataGridViewCellStyle2
        Me.EDIT_MULTIPLIER.HeaderText = "EDIT_MULTIPLIER"
        Me.EDIT_MULTIPLIER.Name = "EDIT_MULTIPLIER"
        Me.EDIT_MULTIPLIER.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EDIT_MULTIPLIER.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'EDIT_CHILD
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.EDIT_CHILD.DefaultCellStyle = DataGridViewCellStyle3
        Me.EDIT_CHILD.HeaderText = "EDIT_CHILD"
        Me.EDIT_CHILD.Name = "EDIT_CHILD"
        Me.EDIT_CHILD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DeleteButton
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.DeleteButton.DefaultCellStyle = DataGridViewCellStyle4
        Me.DeleteButton.HeaderText = "Delete"
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DeleteButton.Text = "Delete"
        '
        'frmMaintainFoodPriceMultipliers
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(792, 479)
        Me.Controls.Add(Me.cboFoodCategory)
        Me.Controls.Add(Me.lblFoodCategory)
        Me.Controls.Add(Me.grpMaintainFoodPriceMultipliers)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 513)
        Me.Name = "frmMaintainFoodPriceMultipliers"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmMaintainFoodPriceMultipliers"
        Me.grpMaintainFoodPriceMultipliers.ResumeLayout(False)
        CType(Me.dgvMultipliers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents grpMaintainFoodPriceMultipliers As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents dgvMultipliers As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents cboFoodCategory As WIC.Windows.Common.ComboBoxControl
    Friend WithEvents lblFoodCategory As WIC.Windows.Common.LabelControl
    Friend WithEvents EDIT_PARENT As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents EDIT_MULTIPLIER As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EDIT_CHILD As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DeleteButton As System.Windows.Forms.DataGridViewButtonColumn
End Class
