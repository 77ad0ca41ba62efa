<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpcPluSearch
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents gbxSearchBy As System.Windows.Forms.GroupBox
    Friend WithEvents gbxUpcPlu As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents radUpcPluCode As System.Windows.Forms.RadioButton
    Friend WithEvents radUnitOfMeasure As System.Windows.Forms.RadioButton
    Friend WithEvents radDescription As System.Windows.Forms.RadioButton
    Friend WithEvents umeUpcPluCode As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents hpDirectDistribution As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.gbxSearchBy = New System.Windows.Forms.GroupBox
        Me.tbxDescription = New System.Windows.Forms.TextBox
        Me.tbxUnitOfMeasure = New System.Windows.Forms.TextBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.umeUpcPluCode = New System.Windows.Forms.TextBox
        Me.radDescription = New System.Windows.Forms.RadioButton
        Me.radUnitOfMeasure = New System.Windows.Forms.RadioButton
        Me.radUpcPluCode = New System.Windows.Forms.RadioButton
        Me.btnSearch = New System.Windows.Forms.Button
        Me.gbxUpcPlu = New System.Windows.Forms.GroupBox
        Me.dgRedeemedFoodItems = New WIC.Windows.Common.EditableDataGridView()
        Me.dgUpcPlu = New WIC.Windows.Common.EditableDataGridView()
        Me.hpDirectDistribution = New System.Windows.Forms.HelpProvider
        Me.gbxSearchBy.SuspendLayout()
        Me.gbxUpcPlu.SuspendLayout()
        CType(Me.dgRedeemedFoodItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgUpcPlu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(520, 384)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(424, 384)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        '
        'gbxSearchBy
        '
        Me.gbxSearchBy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbxSearchBy.Controls.Add(Me.tbxDescription)
        Me.gbxSearchBy.Controls.Add(Me.tbxUnitOfMeasure)
        Me.gbxSearchBy.Controls.Add(Me.btnClear)
        Me.gbxSearchBy.Controls.Add(Me.umeUpcPluCode)
        Me.gbxSearchBy.Controls.Add(Me.radDescription)
        Me.gbxSearchBy.Controls.Add(Me.radUnitOfMeasure)
        Me.gbxSearchBy.Controls.Add(Me.radUpcPluCode)
        Me.gbxSearchBy.Controls.Add(Me.btnSearch)
        Me.gbxSearchBy.Location = New System.Drawing.Point(16, 8)
        Me.gbxSearchBy.Name = "gbxSearchBy"
        Me.gbxSearchBy.Size = New System.Drawing.Size(584, 144)
        Me.gbxSearchBy.TabIndex = 25
        Me.gbxSearchBy.TabStop = False
        Me.gbxSearchBy.Text = "Search By"
        '
        'tbxDescription
        '
        Me.tbxDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbxDescription.Location = New System.Drawing.Point(144, 98)
        Me.tbxDescription.MaxLength = 60
        Me.tbxDescription.Name = "tbxDescription"
        Me.tbxDescription.Size = New System.Drawing.Size(272, 20)
        Me.tbxDescription.TabIndex = 7
        Me.tbxDescription.Tag = "Description"
        '
        'tbxUnitOfMeasure
        '
        Me.tbxUnitOfMeasure.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbxUnitOfMeasure.Location = New System.Drawing.Point(144, 66)
        Me.tbxUnitOfMeasure.MaxLength = 25
        Me.tbxUnitOfMeasure.Name = "tbxUnitOfMeasure"
        Me.tbxUnitOfMeasure.Size = New System.Drawing.Size(104, 20)
        Me.tbxUnitOfMeasure.TabIndex = 5
        Me.tbxUnitOfMeasure.Tag = "UnitOfMeasure"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(472, 88)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(72, 24)
        Me.btnClear.TabIndex = 8
        Me.btnClear.Text = "&Clear"
        '
        'umeUpcPluCode
        '
        Me.umeUpcPluCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.umeUpcPluCode.Location = New System.Drawing.Point(144, 34)
        Me.umeUpcPluCode.MaxLength = 20
        Me.umeUpcPluCode.Name = "umeUpcPluCode"
        Me.umeUpcPluCode.Size = New System.Drawing.Size(104, 20)
        Me.umeUpcPluCode.TabIndex = 2
        Me.umeUpcPluCode.Tag = "Quantity"
        '
        'radDescription
        '
        Me.radDescription.Location = New System.Drawing.Point(24, 96)
        Me.radDescription.Name = "radDescription"
        Me.radDescription.Size = New System.Drawing.Size(120, 24)
        Me.radDescription.TabIndex = 6
        Me.radDescription.TabStop = True
        Me.radDescription.Text = "Description"
        '
        'radUnitOfMeasure
        '
        Me.radUnitOfMeasure.Location = New System.Drawing.Point(24, 64)
        Me.radUnitOfMeasure.Name = "radUnitOfMeasure"
        Me.radUnitOfMeasure.Size = New System.Drawing.Size(120, 24)
        Me.radUnitOfMeasure.TabIndex = 4
        Me.radUnitOfMeasure.TabStop = True
        Me.radUnitOfMeasure.Text = "Unit of Measure"
        '
        'radUpcPluCode
        '
        Me.radUpcPluCode.Location = New System.Drawing.Point(24, 32)
        Me.radUpcPluCode.Name = "radUpcPluCode"
        Me.radUpcPluCode.Size = New System.Drawing.Size(120, 24)
        Me.radUpcPluCode.TabIndex = 1
        Me.radUpcPluCode.TabStop = True
        Me.radUpcPluCode.Text = "UPC / PLU Code"
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Location = New System.Drawing.Point(472, 32)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(72, 24)
        Me.btnSearch.TabIndex = 3
        Me.btnSearch.Text = "&Search"
        '
        'gbxUpcPlu
        '
        Me.gbxUpcPlu.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbxUpcPlu.Controls.Add(Me.dgRedeemedFoodItems)
        Me.gbxUpcPlu.Controls.Add(Me.dgUpcPlu)
        Me.gbxUpcPlu.Location = New System.Drawing.Point(16, 160)
        Me.gbxUpcPlu.Name = "gbxUpcPlu"
        Me.gbxUpcPlu.Size = New System.Drawing.Size(584, 208)
        Me.gbxUpcPlu.TabIndex = 6
        Me.gbxUpcPlu.TabStop = False
        Me.gbxUpcPlu.Text = "UPC / PLU"
        '
        'dgRedeemedFoodItems
        '
        Me.dgRedeemedFoodItems.AllowUserToDeleteRows = False
        Me.dgRedeemedFoodItems.AllowUserToResizeColumns = True
        Me.dgRedeemedFoodItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgRedeemedFoodItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRedeemedFoodItems.EditColor = System.Drawing.SystemColors.HighlightText
        Me.dgRedeemedFoodItems.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgRedeemedFoodItems.Location = New System.Drawing.Point(6, 15)
        Me.dgRedeemedFoodItems.Name = "dgRedeemedFoodItems"
        Me.dgRedeemedFoodItems.NonEditColor = System.Drawing.Color.White
        Me.dgRedeemedFoodItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgRedeemedFoodItems.Size = New System.Drawing.Size(572, 187)
        Me.dgRedeemedFoodItems.TabIndex = 9
        Me.dgRedeemedFoodItems.Tag = "RedeemedFoodItems"
        '
        'dgUpcPlu
        '
        Me.dgUpcPlu.AllowUserToDeleteRows = False
        Me.dgUpcPlu.AllowUserToResizeColumns = True
        Me.dgUpcPlu.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgUpcPlu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgUpcPlu.EditColor = System.Drawing.SystemColors.HighlightText
        Me.dgUpcPlu.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgUpcPlu.Location = New System.Drawing.Point(3, 16)
        Me.dgUpcPlu.Name = "dgUpcPlu"
        Me.dgUpcPlu.NonEditColor = System.Drawing.Color.White
        Me.dgUpcPlu.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgUpcPlu.Size = New System.Drawing.Size(578, 189)
        Me.dgUpcPlu.TabIndex = 9
        Me.dgUpcPlu.Tag = "UPCPLU"
        '
        'frmUpcPluSearch
        '
        Me.AcceptButton = Me.btnSearch
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(618, 423)
        Me.Controls.Add(Me.gbxUpcPlu)
        Me.Controls.Add(Me.gbxSearchBy)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpcPluSearch"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmUpcPluSearch"
        Me.gbxSearchBy.ResumeLayout(False)
        Me.gbxSearchBy.PerformLayout()
        Me.gbxUpcPlu.ResumeLayout(False)
        CType(Me.dgRedeemedFoodItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgUpcPlu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tbxUnitOfMeasure As System.Windows.Forms.TextBox

    Friend WithEvents dgRedeemedFoodItems As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents tbxDescription As System.Windows.Forms.TextBox
    Friend WithEvents dgUpcPlu As WIC.Windows.Common.EditableDataGridView

End Class
