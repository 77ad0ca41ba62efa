<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTFoodAdjWiz_ReplacementFood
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
        Me.cboFoodItem = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSendEbtData = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cboFoodItem
        '
        Me.cboFoodItem.FormattingEnabled = True
        Me.cboFoodItem.Location = New System.Drawing.Point(21, 50)
        Me.cboFoodItem.Name = "cboFoodItem"
        Me.cboFoodItem.Size = New System.Drawing.Size(272, 21)
        Me.cboFoodItem.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Choose a replacement food item."
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(183, 95)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSendEbtData
        '
        Me.btnSendEbtData.Location = New System.Drawing.Point(38, 95)
        Me.btnSendEbtData.Name = "btnSendEbtData"
        Me.btnSendEbtData.Size = New System.Drawing.Size(100, 23)
        Me.btnSendEbtData.TabIndex = 3
        Me.btnSendEbtData.Text = "Send EBT Data"
        Me.btnSendEbtData.UseVisualStyleBackColor = True
        '
        'frmEBTFoodAdjWiz_ReplacementFood
        '
        Me.AcceptButton = Me.btnSendEbtData
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(305, 135)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSendEbtData)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboFoodItem)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEBTFoodAdjWiz_ReplacementFood"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Replacement Food"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboFoodItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSendEbtData As System.Windows.Forms.Button
End Class
