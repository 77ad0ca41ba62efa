<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMARCategoryPrice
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
        Me.btnOk = New System.Windows.Forms.Button
        Me.umeMAR = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblCategory = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(128, 63)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "&OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'umeMAR
        '
        Me.umeMAR.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Double
        Me.umeMAR.InputMask = "{currency:9.2}"
        Me.umeMAR.Location = New System.Drawing.Point(219, 18)
        Me.umeMAR.Name = "umeMAR"
        Me.umeMAR.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeMAR.Size = New System.Drawing.Size(84, 20)
        Me.umeMAR.TabIndex = 0
        Me.umeMAR.Tag = "NumStdDev"
        Me.umeMAR.Text = "$5.00"
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.Location = New System.Drawing.Point(12, 21)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(77, 13)
        Me.lblCategory.TabIndex = 9
        Me.lblCategory.Text = "Category Desc"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(228, 63)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Cancel"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmMARCategoryPrice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(315, 98)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblCategory)
        Me.Controls.Add(Me.umeMAR)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMARCategoryPrice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Category MAR"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents umeMAR As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
