<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFoodItemWizardStep3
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblFoodItemDesc = New System.Windows.Forms.Label
        Me.grpFormula = New System.Windows.Forms.GroupBox
        Me.lblFormulaType = New System.Windows.Forms.Label
        Me.cboFormulaType = New System.Windows.Forms.ComboBox
        Me.lblFormulationBase = New System.Windows.Forms.Label
        Me.cboFormulationBase = New System.Windows.Forms.ComboBox
        Me.lblFormulationFormat = New System.Windows.Forms.Label
        Me.cboFormulationFormat = New System.Windows.Forms.ComboBox
        Me.lblClassification = New System.Windows.Forms.Label
        Me.cboClassification = New System.Windows.Forms.ComboBox
        Me.lblSourceCode = New System.Windows.Forms.Label
        Me.cboSourceCode = New System.Windows.Forms.ComboBox
        Me.grpPurchaseSizes = New System.Windows.Forms.GroupBox
        Me.dgvPurchaseSizes = New WIC.Windows.Common.EditableDataGridView
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnFinish = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpFormula.SuspendLayout()
        Me.grpPurchaseSizes.SuspendLayout()
        CType(Me.dgvPurchaseSizes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Food Item:"
        '
        'lblFoodItemDesc
        '
        Me.lblFoodItemDesc.AutoSize = True
        Me.lblFoodItemDesc.Location = New System.Drawing.Point(80, 12)
        Me.lblFoodItemDesc.Name = "lblFoodItemDesc"
        Me.lblFoodItemDesc.Size = New System.Drawing.Size(0, 13)
        Me.lblFoodItemDesc.TabIndex = 1
        '
        'grpFormula
        '
        Me.grpFormula.Controls.Add(Me.lblFormulaType)
        Me.grpFormula.Controls.Add(Me.cboFormulaType)
        Me.grpFormula.Controls.Add(Me.lblFormulationBase)
        Me.grpFormula.Controls.Add(Me.cboFormulationBase)
        Me.grpFormula.Controls.Add(Me.lblFormulationFormat)
        Me.grpFormula.Controls.Add(Me.cboFormulationFormat)
        Me.grpFormula.Controls.Add(Me.lblClassification)
        Me.grpFormula.Controls.Add(Me.cboClassification)
        Me.grpFormula.Controls.Add(Me.lblSourceCode)
        Me.grpFormula.Controls.Add(Me.cboSourceCode)
        Me.grpFormula.Location = New System.Drawing.Point(12, 36)
        Me.grpFormula.Name = "grpFormula"
        Me.grpFormula.Size = New System.Drawing.Size(680, 104)
        Me.grpFormula.TabIndex = 2
        Me.grpFormula.TabStop = False
        Me.grpFormula.Text = "Formula"
        '
        'lblFormulaType
        '
        Me.lblFormulaType.AutoSize = True
        Me.lblFormulaType.Location = New System.Drawing.Point(10, 22)
        Me.lblFormulaType.Name = "lblFormulaType"
        Me.lblFormulaType.Size = New System.Drawing.Size(74, 13)
        Me.lblFormulaType.TabIndex = 0
        Me.lblFormulaType.Text = "Formula Type:"
        '
        'cboFormulaType
        '
        Me.cboFormulaType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormulaType.Location = New System.Drawing.Point(120, 19)
        Me.cboFormulaType.Name = "cboFormulaType"
        Me.cboFormulaType.Size = New System.Drawing.Size(200, 21)
        Me.cboFormulaType.TabIndex = 1
        '
        'lblFormulationBase
        '
        Me.lblFormulationBase.AutoSize = True
        Me.lblFormulationBase.Location = New System.Drawing.Point(10, 49)
        Me.lblFormulationBase.Name = "lblFormulationBase"
        Me.lblFormulationBase.Size = New System.Drawing.Size(92, 13)
        Me.lblFormulationBase.TabIndex = 2
        Me.lblFormulationBase.Text = "Formulation Base:"
        '
        'cboFormulationBase
        '
        Me.cboFormulationBase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormulationBase.Location = New System.Drawing.Point(120, 46)
        Me.cboFormulationBase.Name = "cboFormulationBase"
        Me.cboFormulationBase.Size = New System.Drawing.Size(200, 21)
        Me.cboFormulationBase.TabIndex = 3
        '
        'lblFormulationFormat
        '
        Me.lblFormulationFormat.AutoSize = True
        Me.lblFormulationFormat.Location = New System.Drawing.Point(10, 76)
        Me.lblFormulationFormat.Name = "lblFormulationFormat"
        Me.lblFormulationFormat.Size = New System.Drawing.Size(100, 13)
        Me.lblFormulationFormat.TabIndex = 4
        Me.lblFormulationFormat.Text = "Formulation Format:"
        '
        'cboFormulationFormat
        '
        Me.cboFormulationFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormulationFormat.Location = New System.Drawing.Point(120, 73)
        Me.cboFormulationFormat.Name = "cboFormulationFormat"
        Me.cboFormulationFormat.Size = New System.Drawing.Size(200, 21)
        Me.cboFormulationFormat.TabIndex = 5
        '
        'lblClassification
        '
        Me.lblClassification.AutoSize = True
        Me.lblClassification.Location = New System.Drawing.Point(345, 22)
        Me.lblClassification.Name = "lblClassification"
        Me.lblClassification.Size = New System.Drawing.Size(71, 13)
        Me.lblClassification.TabIndex = 6
        Me.lblClassification.Text = "Classification:"
        '
        'cboClassification
        '
        Me.cboClassification.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClassification.Location = New System.Drawing.Point(440, 19)
        Me.cboClassification.Name = "cboClassification"
        Me.cboClassification.Size = New System.Drawing.Size(220, 21)
        Me.cboClassification.TabIndex = 7
        '
        'lblSourceCode
        '
        Me.lblSourceCode.AutoSize = True
        Me.lblSourceCode.Location = New System.Drawing.Point(345, 49)
        Me.lblSourceCode.Name = "lblSourceCode"
        Me.lblSourceCode.Size = New System.Drawing.Size(44, 13)
        Me.lblSourceCode.TabIndex = 8
        Me.lblSourceCode.Text = "Source:"
        '
        'cboSourceCode
        '
        Me.cboSourceCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSourceCode.Location = New System.Drawing.Point(440, 46)
        Me.cboSourceCode.Name = "cboSourceCode"
        Me.cboSourceCode.Size = New System.Drawing.Size(220, 21)
        Me.cboSourceCode.TabIndex = 9
        '
        'grpPurchaseSizes
        '
        Me.grpPurchaseSizes.Controls.Add(Me.dgvPurchaseSizes)
        Me.grpPurchaseSizes.Location = New System.Drawing.Point(12, 146)
        Me.grpPurchaseSizes.Name = "grpPurchaseSizes"
        Me.grpPurchaseSizes.Size = New System.Drawing.Size(680, 240)
        Me.grpPurchaseSizes.TabIndex = 3
        Me.grpPurchaseSizes.TabStop = False
        Me.grpPurchaseSizes.Text = "Purchase Sizes"
        '
        'dgvPurchaseSizes
        '
        Me.dgvPurchaseSizes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPurchaseSizes.Location = New System.Drawing.Point(10, 19)
        Me.dgvPurchaseSizes.MultiSelect = False
        Me.dgvPurchaseSizes.Name = "dgvPurchaseSizes"
        Me.dgvPurchaseSizes.RowHeadersWidth = 25
        Me.dgvPurchaseSizes.Size = New System.Drawing.Size(660, 210)
        Me.dgvPurchaseSizes.StandardTab = True
        Me.dgvPurchaseSizes.TabIndex = 0
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(436, 396)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(80, 25)
        Me.btnBack.TabIndex = 4
        Me.btnBack.Text = "< &Back"
        '
        'btnFinish
        '
        Me.btnFinish.Location = New System.Drawing.Point(524, 396)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.Size = New System.Drawing.Size(80, 25)
        Me.btnFinish.TabIndex = 5
        Me.btnFinish.Text = "&Finish"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(612, 396)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 25)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'frmFoodItemWizardStep3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(704, 431)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblFoodItemDesc)
        Me.Controls.Add(Me.grpFormula)
        Me.Controls.Add(Me.grpPurchaseSizes)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnFinish)
        Me.Controls.Add(Me.btnCancel)
        Me.Name = "frmFoodItemWizardStep3"
        Me.Text = "Food Item Wizard (3 of 3)"
        Me.grpFormula.ResumeLayout(False)
        Me.grpFormula.PerformLayout()
        Me.grpPurchaseSizes.ResumeLayout(False)
        CType(Me.dgvPurchaseSizes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblFoodItemDesc As System.Windows.Forms.Label
    Friend WithEvents grpFormula As System.Windows.Forms.GroupBox
    Friend WithEvents lblFormulaType As System.Windows.Forms.Label
    Friend WithEvents cboFormulaType As System.Windows.Forms.ComboBox
    Friend WithEvents lblFormulationBase As System.Windows.Forms.Label
    Friend WithEvents cboFormulationBase As System.Windows.Forms.ComboBox
    Friend WithEvents lblFormulationFormat As System.Windows.Forms.Label
    Friend WithEvents cboFormulationFormat As System.Windows.Forms.ComboBox
    Friend WithEvents lblClassification As System.Windows.Forms.Label
    Friend WithEvents cboClassification As System.Windows.Forms.ComboBox
    Friend WithEvents lblSourceCode As System.Windows.Forms.Label
    Friend WithEvents cboSourceCode As System.Windows.Forms.ComboBox
    Friend WithEvents grpPurchaseSizes As System.Windows.Forms.GroupBox
    Friend WithEvents dgvPurchaseSizes As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
