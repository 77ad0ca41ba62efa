<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTFoodAdjWiz_FormulaReturn
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblOldFormula As System.Windows.Forms.Label
    Friend WithEvents lblOldFormulaDesc As System.Windows.Forms.Label
    Friend WithEvents lblAvailable As System.Windows.Forms.Label
    Friend WithEvents lblAvailableDesc As System.Windows.Forms.Label
    Friend WithEvents lblReturned As System.Windows.Forms.Label
    Friend WithEvents nudReturned As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNewFormula As System.Windows.Forms.Label
    Friend WithEvents cboNewFormula As System.Windows.Forms.ComboBox
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblOldFormula = New System.Windows.Forms.Label
        Me.lblOldFormulaDesc = New System.Windows.Forms.Label
        Me.lblAvailable = New System.Windows.Forms.Label
        Me.lblAvailableDesc = New System.Windows.Forms.Label
        Me.lblReturned = New System.Windows.Forms.Label
        Me.nudReturned = New System.Windows.Forms.NumericUpDown
        Me.lblNewFormula = New System.Windows.Forms.Label
        Me.cboNewFormula = New System.Windows.Forms.ComboBox
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.nudReturned, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblOldFormula
        '
        Me.lblOldFormula.Location = New System.Drawing.Point(12, 16)
        Me.lblOldFormula.Name = "lblOldFormula"
        Me.lblOldFormula.Size = New System.Drawing.Size(150, 20)
        Me.lblOldFormula.Text = "Formula to replace:"
        '
        'lblOldFormulaDesc
        '
        Me.lblOldFormulaDesc.Location = New System.Drawing.Point(168, 16)
        Me.lblOldFormulaDesc.Name = "lblOldFormulaDesc"
        Me.lblOldFormulaDesc.Size = New System.Drawing.Size(300, 20)
        '
        'lblAvailable
        '
        Me.lblAvailable.Location = New System.Drawing.Point(12, 44)
        Me.lblAvailable.Name = "lblAvailable"
        Me.lblAvailable.Size = New System.Drawing.Size(150, 20)
        Me.lblAvailable.Text = "Available for return:"
        '
        'lblAvailableDesc
        '
        Me.lblAvailableDesc.Location = New System.Drawing.Point(168, 44)
        Me.lblAvailableDesc.Name = "lblAvailableDesc"
        Me.lblAvailableDesc.Size = New System.Drawing.Size(100, 20)
        '
        'lblReturned
        '
        Me.lblReturned.Location = New System.Drawing.Point(12, 72)
        Me.lblReturned.Name = "lblReturned"
        Me.lblReturned.Size = New System.Drawing.Size(150, 20)
        Me.lblReturned.Text = "Amount returned:"
        '
        'nudReturned
        '
        Me.nudReturned.DecimalPlaces = 0
        Me.nudReturned.Location = New System.Drawing.Point(168, 70)
        Me.nudReturned.Name = "nudReturned"
        Me.nudReturned.Size = New System.Drawing.Size(80, 20)
        Me.nudReturned.TabIndex = 0
        '
        'lblNewFormula
        '
        Me.lblNewFormula.Location = New System.Drawing.Point(12, 102)
        Me.lblNewFormula.Name = "lblNewFormula"
        Me.lblNewFormula.Size = New System.Drawing.Size(150, 20)
        Me.lblNewFormula.Text = "New formula:"
        '
        'cboNewFormula
        '
        Me.cboNewFormula.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNewFormula.Location = New System.Drawing.Point(168, 100)
        Me.cboNewFormula.Name = "cboNewFormula"
        Me.cboNewFormula.Size = New System.Drawing.Size(300, 21)
        Me.cboNewFormula.TabIndex = 1
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(296, 140)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(80, 24)
        Me.btnNext.TabIndex = 2
        Me.btnNext.Text = "&Next >"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(388, 140)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'frmEBTFoodAdjWiz_FormulaReturn
        '
        Me.AcceptButton = Me.btnNext
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(484, 176)
        Me.Controls.Add(Me.lblOldFormula)
        Me.Controls.Add(Me.lblOldFormulaDesc)
        Me.Controls.Add(Me.lblAvailable)
        Me.Controls.Add(Me.lblAvailableDesc)
        Me.Controls.Add(Me.lblReturned)
        Me.Controls.Add(Me.nudReturned)
        Me.Controls.Add(Me.lblNewFormula)
        Me.Controls.Add(Me.cboNewFormula)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEBTFoodAdjWiz_FormulaReturn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Food Adjustment Wizard - Replace Formula"
        CType(Me.nudReturned, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
