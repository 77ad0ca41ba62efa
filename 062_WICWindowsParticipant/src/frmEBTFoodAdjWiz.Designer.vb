<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTFoodAdjWiz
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbVoidFutureBenefits = New System.Windows.Forms.RadioButton
        Me.rbAddFormulaToCurrentMonth = New System.Windows.Forms.RadioButton
        Me.rbChangeFoodIssued = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.rbVoidCurrentBenefits = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbVoidCurrentBenefits)
        Me.GroupBox1.Controls.Add(Me.rbVoidFutureBenefits)
        Me.GroupBox1.Controls.Add(Me.rbAddFormulaToCurrentMonth)
        Me.GroupBox1.Controls.Add(Me.rbChangeFoodIssued)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(309, 183)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Adjustment Options"
        '
        'rbVoidFutureBenefits
        '
        Me.rbVoidFutureBenefits.AutoSize = True
        Me.rbVoidFutureBenefits.Location = New System.Drawing.Point(35, 103)
        Me.rbVoidFutureBenefits.Name = "rbVoidFutureBenefits"
        Me.rbVoidFutureBenefits.Size = New System.Drawing.Size(116, 17)
        Me.rbVoidFutureBenefits.TabIndex = 2
        Me.rbVoidFutureBenefits.TabStop = True
        Me.rbVoidFutureBenefits.Text = "Void future benefits"
        Me.rbVoidFutureBenefits.UseVisualStyleBackColor = True
        '
        'rbAddFormulaToCurrentMonth
        '
        Me.rbAddFormulaToCurrentMonth.AutoSize = True
        Me.rbAddFormulaToCurrentMonth.Location = New System.Drawing.Point(35, 64)
        Me.rbAddFormulaToCurrentMonth.Name = "rbAddFormulaToCurrentMonth"
        Me.rbAddFormulaToCurrentMonth.Size = New System.Drawing.Size(107, 17)
        Me.rbAddFormulaToCurrentMonth.TabIndex = 1
        Me.rbAddFormulaToCurrentMonth.TabStop = True
        Me.rbAddFormulaToCurrentMonth.Text = "Add more formula"
        Me.rbAddFormulaToCurrentMonth.UseVisualStyleBackColor = True
        '
        'rbChangeFoodIssued
        '
        Me.rbChangeFoodIssued.AutoSize = True
        Me.rbChangeFoodIssued.Location = New System.Drawing.Point(35, 28)
        Me.rbChangeFoodIssued.Name = "rbChangeFoodIssued"
        Me.rbChangeFoodIssued.Size = New System.Drawing.Size(165, 17)
        Me.rbChangeFoodIssued.TabIndex = 0
        Me.rbChangeFoodIssued.TabStop = True
        Me.rbChangeFoodIssued.Text = "Change a food already issued"
        Me.rbChangeFoodIssued.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(58, 229)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(209, 229)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'rbVoidCurrentBenefits
        '
        Me.rbVoidCurrentBenefits.AutoSize = True
        Me.rbVoidCurrentBenefits.Location = New System.Drawing.Point(35, 143)
        Me.rbVoidCurrentBenefits.Name = "rbVoidCurrentBenefits"
        Me.rbVoidCurrentBenefits.Size = New System.Drawing.Size(173, 17)
        Me.rbVoidCurrentBenefits.TabIndex = 3
        Me.rbVoidCurrentBenefits.TabStop = True
        Me.rbVoidCurrentBenefits.Text = "Void current and future benefits"
        Me.rbVoidCurrentBenefits.UseVisualStyleBackColor = True
        '
        'frmEBTFoodAdjWiz
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(356, 281)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEBTFoodAdjWiz"
        Me.Text = "Food Adjustment Wizard"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbChangeFoodIssued As System.Windows.Forms.RadioButton
    Friend WithEvents rbVoidFutureBenefits As System.Windows.Forms.RadioButton
    Friend WithEvents rbAddFormulaToCurrentMonth As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents rbVoidCurrentBenefits As System.Windows.Forms.RadioButton

End Class
