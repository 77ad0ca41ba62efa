<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFoodPrescriptionAddItem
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
        Me.grpFoodCategory = New System.Windows.Forms.GroupBox
        Me.tvFoodItems = New System.Windows.Forms.TreeView
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblFoodCategory = New System.Windows.Forms.Label
        Me.cboBaseFoodCategories = New System.Windows.Forms.ComboBox
        Me.grpFoodCategory.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpFoodCategory
        '
        Me.grpFoodCategory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpFoodCategory.Controls.Add(Me.tvFoodItems)
        Me.grpFoodCategory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFoodCategory.Location = New System.Drawing.Point(12, 33)
        Me.grpFoodCategory.Name = "grpFoodCategory"
        Me.grpFoodCategory.Padding = New System.Windows.Forms.Padding(6)
        Me.grpFoodCategory.Size = New System.Drawing.Size(476, 298)
        Me.grpFoodCategory.TabIndex = 2
        Me.grpFoodCategory.TabStop = False
        '
        'tvFoodItems
        '
        Me.tvFoodItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvFoodItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvFoodItems.ForeColor = System.Drawing.Color.Black
        Me.tvFoodItems.Location = New System.Drawing.Point(6, 19)
        Me.tvFoodItems.Name = "tvFoodItems"
        Me.tvFoodItems.Size = New System.Drawing.Size(464, 273)
        Me.tvFoodItems.TabIndex = 0
        Me.tvFoodItems.Tag = "FoodItems"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(412, 340)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(324, 340)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'lblFoodCategory
        '
        Me.lblFoodCategory.Location = New System.Drawing.Point(12, 9)
        Me.lblFoodCategory.Name = "lblFoodCategory"
        Me.lblFoodCategory.Size = New System.Drawing.Size(80, 16)
        Me.lblFoodCategory.TabIndex = 0
        Me.lblFoodCategory.Text = "Food Category"
        Me.lblFoodCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboBaseFoodCategories
        '
        Me.cboBaseFoodCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBaseFoodCategories.Location = New System.Drawing.Point(92, 9)
        Me.cboBaseFoodCategories.Name = "cboBaseFoodCategories"
        Me.cboBaseFoodCategories.Size = New System.Drawing.Size(246, 21)
        Me.cboBaseFoodCategories.TabIndex = 1
        Me.cboBaseFoodCategories.Tag = "FoodCategory"
        '
        'frmFoodPrescriptionAddItem
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(505, 373)
        Me.Controls.Add(Me.grpFoodCategory)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblFoodCategory)
        Me.Controls.Add(Me.cboBaseFoodCategories)
        Me.MinimumSize = New System.Drawing.Size(500, 400)
        Me.Name = "frmFoodPrescriptionAddItem"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Food Item"
        Me.grpFoodCategory.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpFoodCategory As System.Windows.Forms.GroupBox
    Friend WithEvents tvFoodItems As System.Windows.Forms.TreeView
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblFoodCategory As System.Windows.Forms.Label
    Friend WithEvents cboBaseFoodCategories As System.Windows.Forms.ComboBox
End Class
