<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateThresholdFormula
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblFieldName As System.Windows.Forms.Label
    Friend WithEvents lblFieldUnits As System.Windows.Forms.Label
    Protected WithEvents umeFieldValue As Wic.Windows.Common.UltraMaskedEditControl
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblFieldName = New System.Windows.Forms.Label
        Me.lblFieldUnits = New System.Windows.Forms.Label
        Me.umeFieldValue = New Wic.Windows.Common.UltraMaskedEditControl
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(130, 88)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 14
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(210, 88)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        '
        'lblFieldName
        '
        Me.lblFieldName.Location = New System.Drawing.Point(8, 8)
        Me.lblFieldName.Name = "lblFieldName"
        Me.lblFieldName.Size = New System.Drawing.Size(72, 72)
        Me.lblFieldName.TabIndex = 11
        Me.lblFieldName.Text = "Label1"
        Me.lblFieldName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFieldUnits
        '
        Me.lblFieldUnits.Location = New System.Drawing.Point(200, 8)
        Me.lblFieldUnits.Name = "lblFieldUnits"
        Me.lblFieldUnits.Size = New System.Drawing.Size(88, 72)
        Me.lblFieldUnits.TabIndex = 13
        Me.lblFieldUnits.Text = "Label1"
        Me.lblFieldUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'umeFieldValue
        '
        Me.umeFieldValue.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Double
        Me.umeFieldValue.InputMask = "{double:-9.4}"
        Me.umeFieldValue.Location = New System.Drawing.Point(88, 32)
        Me.umeFieldValue.Name = "umeFieldValue"
        Me.umeFieldValue.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeFieldValue.Size = New System.Drawing.Size(104, 20)
        Me.umeFieldValue.TabIndex = 16
        Me.umeFieldValue.Tag = "FieldValue"
        Me.umeFieldValue.Text = "."
        '
        'frmUpdateThresholdFormula
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(290, 117)
        Me.Controls.Add(Me.umeFieldValue)
        Me.Controls.Add(Me.lblFieldUnits)
        Me.Controls.Add(Me.lblFieldName)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateThresholdFormula"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmUpdateThresholdFormula"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
