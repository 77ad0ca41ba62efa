<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfDupePartCriteria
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
        Me.components = New System.ComponentModel.Container
        Dim dgvCsAlignMLCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dgvCsReadOnlyCellStyle As System.Windows.Forms.DataGridViewCellStyle
        Dim SortOrderCellStyle1 As System.Windows.Forms.DataGridViewCellStyle
        Dim CharacterMatchLimitCellStyle1 As System.Windows.Forms.DataGridViewCellStyle
        Dim DateMatchVarianceCellStyle1 As System.Windows.Forms.DataGridViewCellStyle
        Dim dgvCsMLCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dgvCsRowHeaderCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        dgvCsReadOnlyCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        SortOrderCellStyle1 = New System.Windows.Forms.DataGridViewCellStyle
        CharacterMatchLimitCellStyle1 = New System.Windows.Forms.DataGridViewCellStyle
        DateMatchVarianceCellStyle1 = New System.Windows.Forms.DataGridViewCellStyle
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ChkIncludeInDisplay = New System.Windows.Forms.CheckBox
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.FieldCriteriaID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cDisplayName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TableName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IncludeInDisplay = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.SortOrder = New Infragistics.Win.UltraDataGridView.UltraNumericEditorColumn(Me.components)
        Me.IncludeInCompare = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.CharacterMatchLimit = New Infragistics.Win.UltraDataGridView.UltraNumericEditorColumn(Me.components)
        Me.DateMatchVariance = New Infragistics.Win.UltraDataGridView.UltraNumericEditorColumn(Me.components)
        Me.RemoveSpacesAndSpecial = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TypeOfCompare = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.CREATEUSERID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CREATEDTTM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MODIFYUSERID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MODIFYDTTM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ChkIncludeInDisplay)
        Me.GroupBox1.Controls.Add(Me.DGV)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 8)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Size = New System.Drawing.Size(756, 470)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Comparison Criteria"
        '
        'ChkIncludeInDisplay
        '
        Me.ChkIncludeInDisplay.AutoSize = True
        Me.ChkIncludeInDisplay.Location = New System.Drawing.Point(227, 73)
        Me.ChkIncludeInDisplay.Name = "ChkIncludeInDisplay"
        Me.ChkIncludeInDisplay.Size = New System.Drawing.Size(15, 14)
        Me.ChkIncludeInDisplay.TabIndex = 0
        Me.ChkIncludeInDisplay.UseVisualStyleBackColor = True
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        dgvCsAlignMLCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dgvCsAlignMLCellStyle.BackColor = System.Drawing.SystemColors.Control
        dgvCsAlignMLCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dgvCsAlignMLCellStyle.ForeColor = System.Drawing.SystemColors.WindowText
        dgvCsAlignMLCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dgvCsAlignMLCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dgvCsAlignMLCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = dgvCsAlignMLCellStyle
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FieldCriteriaID, Me.cDisplayName, Me.TableName, Me.ColumnName, Me.DataType, Me.IncludeInDisplay, Me.SortOrder, Me.IncludeInCompare, Me.CharacterMatchLimit, Me.DateMatchVariance, Me.RemoveSpacesAndSpecial, Me.TypeOfCompare, Me.CREATEUSERID, Me.CREATEDTTM, Me.MODIFYUSERID, Me.MODIFYDTTM})
        dgvCsMLCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dgvCsMLCellStyle.BackColor = System.Drawing.SystemColors.Window
        dgvCsMLCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dgvCsMLCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        dgvCsMLCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dgvCsMLCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dgvCsMLCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = dgvCsMLCellStyle
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(6, 19)
        Me.DGV.Margin = New System.Windows.Forms.Padding(6)
        Me.DGV.Name = "DGV"
        dgvCsRowHeaderCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dgvCsRowHeaderCellStyle.BackColor = System.Drawing.SystemColors.Control
        dgvCsRowHeaderCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dgvCsRowHeaderCellStyle.ForeColor = System.Drawing.SystemColors.WindowText
        dgvCsRowHeaderCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dgvCsRowHeaderCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dgvCsRowHeaderCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = dgvCsRowHeaderCellStyle
        Me.DGV.RowHeadersVisible = False
        Me.DGV.Size = New System.Drawing.Size(744, 445)
        Me.DGV.StandardTab = True
        Me.DGV.TabIndex = 1
        '
        'FieldCriteriaID
        '
        Me.FieldCriteriaID.DataPropertyName = "FieldCriteriaID"
        Me.FieldCriteriaID.HeaderText = "Field Criteria ID"
        Me.FieldCriteriaID.MinimumWidth = 70
        Me.FieldCriteriaID.Name = "FieldCriteriaID"
        Me.FieldCriteriaID.ReadOnly = True
        Me.FieldCriteriaID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FieldCriteriaID.Visible = False
        Me.FieldCriteriaID.Width = 70
        '
        'cDisplayName
        '
        Me.cDisplayName.DataPropertyName = "DisplayName"
        dgvCsReadOnlyCellStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.cDisplayName.DefaultCellStyle = dgvCsReadOnlyCellStyle
        Me.cDisplayName.HeaderText = "Criterion"
        Me.cDisplayName.MinimumWidth = 70
        Me.cDisplayName.Name = "cDisplayName"
        Me.cDisplayName.Width = 200
        '
        'TableName
        '
        Me.TableName.DataPropertyName = "TableName"
        Me.TableName.HeaderText = "Table Name"
        Me.TableName.MaxInputLength = 50
        Me.TableName.Name = "TableName"
        Me.TableName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TableName.Visible = False
        '
        'ColumnName
        '
        Me.ColumnName.DataPropertyName = "ColumnName"
        Me.ColumnName.HeaderText = "Column Name"
        Me.ColumnName.MaxInputLength = 50
        Me.ColumnName.Name = "ColumnName"
        Me.ColumnName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnName.Visible = False
        '
        'DataType
        '
        Me.DataType.DataPropertyName = "DataType"
        Me.DataType.HeaderText = "Data Type"
        Me.DataType.MaxInputLength = 50
        Me.DataType.Name = "DataType"
        Me.DataType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataType.Visible = False
        '
        'IncludeInDisplay
        '
        Me.IncludeInDisplay.DataPropertyName = "IncludeInDisplay"
        Me.IncludeInDisplay.FalseValue = "N"
        Me.IncludeInDisplay.HeaderText = "Include in Display"
        Me.IncludeInDisplay.MinimumWidth = 50
        Me.IncludeInDisplay.Name = "IncludeInDisplay"
        Me.IncludeInDisplay.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IncludeInDisplay.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.IncludeInDisplay.TrueValue = "Y"
        Me.IncludeInDisplay.Width = 60
        '
        'SortOrder
        '
        Me.SortOrder.DataPropertyName = "SortOrder"
        SortOrderCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SortOrder.DefaultCellStyle = SortOrderCellStyle1
        Me.SortOrder.DefaultNewRowValue = 0
        Me.SortOrder.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.SortOrder.HeaderText = "Sort Order"
        Me.SortOrder.MaskInput = "nnn"
        Me.SortOrder.MinimumWidth = 50
        Me.SortOrder.Name = "SortOrder"
        Me.SortOrder.PadChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SortOrder.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.SortOrder.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SortOrder.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.SortOrder.SpinButtonAlignment = Infragistics.Win.SpinButtonDisplayStyle.None
        Me.SortOrder.Width = 50
        '
        'IncludeInCompare
        '
        Me.IncludeInCompare.DataPropertyName = "IncludeInCompare"
        Me.IncludeInCompare.FalseValue = "N"
        Me.IncludeInCompare.HeaderText = "Include in Compare"
        Me.IncludeInCompare.MinimumWidth = 50
        Me.IncludeInCompare.Name = "IncludeInCompare"
        Me.IncludeInCompare.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IncludeInCompare.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.IncludeInCompare.TrueValue = "Y"
        Me.IncludeInCompare.Width = 60
        '
        'CharacterMatchLimit
        '
        Me.CharacterMatchLimit.DataPropertyName = "CharacterMatchLimit"
        CharacterMatchLimitCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CharacterMatchLimit.DefaultCellStyle = CharacterMatchLimitCellStyle1
        Me.CharacterMatchLimit.DefaultNewRowValue = 0
        Me.CharacterMatchLimit.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.CharacterMatchLimit.HeaderText = "Character Match Limit"
        Me.CharacterMatchLimit.MaskInput = "nnn"
        Me.CharacterMatchLimit.MinimumWidth = 70
        Me.CharacterMatchLimit.Name = "CharacterMatchLimit"
        Me.CharacterMatchLimit.PadChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.CharacterMatchLimit.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.CharacterMatchLimit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CharacterMatchLimit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.CharacterMatchLimit.SpinButtonAlignment = Infragistics.Win.SpinButtonDisplayStyle.None
        Me.CharacterMatchLimit.Width = 70
        '
        'DateMatchVariance
        '
        Me.DateMatchVariance.DataPropertyName = "DateMatchVariance"
        DateMatchVarianceCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DateMatchVariance.DefaultCellStyle = DateMatchVarianceCellStyle1
        Me.DateMatchVariance.DefaultNewRowValue = 0
        Me.DateMatchVariance.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.DateMatchVariance.HeaderText = "Date Match Variance"
        Me.DateMatchVariance.MaskInput = "nnn"
        Me.DateMatchVariance.MinimumWidth = 50
        Me.DateMatchVariance.Name = "DateMatchVariance"
        Me.DateMatchVariance.PadChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DateMatchVariance.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.DateMatchVariance.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DateMatchVariance.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DateMatchVariance.SpinButtonAlignment = Infragistics.Win.SpinButtonDisplayStyle.None
        Me.DateMatchVariance.Width = 70
        '
        'RemoveSpacesAndSpecial
        '
        Me.RemoveSpacesAndSpecial.DataPropertyName = "RemoveSpacesAndSpecial"
        Me.RemoveSpacesAndSpecial.FalseValue = "N"
        Me.RemoveSpacesAndSpecial.HeaderText = "Remove Spaces and Special Characters"
        Me.RemoveSpacesAndSpecial.MinimumWidth = 50
        Me.RemoveSpacesAndSpecial.Name = "RemoveSpacesAndSpecial"
        Me.RemoveSpacesAndSpecial.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RemoveSpacesAndSpecial.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.RemoveSpacesAndSpecial.TrueValue = "Y"
        Me.RemoveSpacesAndSpecial.Width = 70
        '
        'TypeOfCompare
        '
        Me.TypeOfCompare.DataPropertyName = "TypeOfCompare"
        Me.TypeOfCompare.HeaderText = "Type of Compare"
        Me.TypeOfCompare.MinimumWidth = 70
        Me.TypeOfCompare.Name = "TypeOfCompare"
        Me.TypeOfCompare.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TypeOfCompare.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.TypeOfCompare.Width = 130
        '
        'CREATEUSERID
        '
        Me.CREATEUSERID.DataPropertyName = "CREATEUSERID"
        Me.CREATEUSERID.HeaderText = "CREATEUSERID"
        Me.CREATEUSERID.MaxInputLength = 20
        Me.CREATEUSERID.Name = "CREATEUSERID"
        Me.CREATEUSERID.ReadOnly = True
        Me.CREATEUSERID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CREATEUSERID.Visible = False
        '
        'CREATEDTTM
        '
        Me.CREATEDTTM.DataPropertyName = "CREATEDTTM"
        Me.CREATEDTTM.HeaderText = "CREATEDTTM"
        Me.CREATEDTTM.Name = "CREATEDTTM"
        Me.CREATEDTTM.ReadOnly = True
        Me.CREATEDTTM.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CREATEDTTM.Visible = False
        '
        'MODIFYUSERID
        '
        Me.MODIFYUSERID.DataPropertyName = "MODIFYUSERID"
        Me.MODIFYUSERID.HeaderText = "MODIFYUSERID"
        Me.MODIFYUSERID.MaxInputLength = 20
        Me.MODIFYUSERID.Name = "MODIFYUSERID"
        Me.MODIFYUSERID.ReadOnly = True
        Me.MODIFYUSERID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MODIFYUSERID.Visible = False
        '
        'MODIFYDTTM
        '
        Me.MODIFYDTTM.DataPropertyName = "MODIFYDTTM"
        Me.MODIFYDTTM.HeaderText = "MODIFYDTTM"
        Me.MODIFYDTTM.Name = "MODIFYDTTM"
        Me.MODIFYDTTM.ReadOnly = True
        Me.MODIFYDTTM.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MODIFYDTTM.Visible = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(580, 493)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Tag = "Save"
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(691, 492)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'frmConfDupePartCriteria
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(776, 528)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(775, 566)
        Me.Name = "frmConfDupePartCriteria"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmConfDupePartCriteria"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents ChkIncludeInDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents FieldCriteriaID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cDisplayName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IncludeInDisplay As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents SortOrder As Infragistics.Win.UltraDataGridView.UltraNumericEditorColumn
    Friend WithEvents IncludeInCompare As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CharacterMatchLimit As Infragistics.Win.UltraDataGridView.UltraNumericEditorColumn
    Friend WithEvents DateMatchVariance As Infragistics.Win.UltraDataGridView.UltraNumericEditorColumn
    Friend WithEvents RemoveSpacesAndSpecial As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents TypeOfCompare As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents CREATEUSERID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CREATEDTTM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MODIFYUSERID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MODIFYDTTM As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
