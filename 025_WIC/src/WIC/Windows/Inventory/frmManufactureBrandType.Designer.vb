Namespace WIC.Windows.Inventory
Partial Public Class frmManufactureBrandType
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblBrandText As System.Windows.Forms.Label
    Friend WithEvents lblTypeDescriptionText As System.Windows.Forms.Label
    Friend WithEvents txtTypeDescription As System.Windows.Forms.TextBox
    Friend WithEvents cboBrand As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblBrandText = New System.Windows.Forms.Label
        Me.lblTypeDescriptionText = New System.Windows.Forms.Label
        Me.txtTypeDescription = New System.Windows.Forms.TextBox
        Me.cboBrand = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(152, 80)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(232, 80)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'lblBrandText
        '
        Me.lblBrandText.Location = New System.Drawing.Point(16, 16)
        Me.lblBrandText.Name = "lblBrandText"
        Me.lblBrandText.Size = New System.Drawing.Size(72, 16)
        Me.lblBrandText.TabIndex = 0
        Me.lblBrandText.Text = "Brand"
        '
        'lblTypeDescriptionText
        '
        Me.lblTypeDescriptionText.Location = New System.Drawing.Point(16, 48)
        Me.lblTypeDescriptionText.Name = "lblTypeDescriptionText"
        Me.lblTypeDescriptionText.Size = New System.Drawing.Size(72, 16)
        Me.lblTypeDescriptionText.TabIndex = 2
        Me.lblTypeDescriptionText.Text = "Brand Type"
        '
        'txtTypeDescription
        '
        Me.txtTypeDescription.Location = New System.Drawing.Point(96, 46)
        Me.txtTypeDescription.MaxLength = 30
        Me.txtTypeDescription.Name = "txtTypeDescription"
        Me.txtTypeDescription.Size = New System.Drawing.Size(216, 20)
        Me.txtTypeDescription.TabIndex = 3
        Me.txtTypeDescription.Tag = "TypeDescription"
        '
        'cboBrand
        '
        Me.cboBrand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBrand.Location = New System.Drawing.Point(96, 16)
        Me.cboBrand.Name = "cboBrand"
        Me.cboBrand.Size = New System.Drawing.Size(216, 21)
        Me.cboBrand.TabIndex = 1
        Me.cboBrand.Tag = "Brand"
        '
        'frmManufactureBrandType
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(322, 112)
        Me.Controls.Add(Me.cboBrand)
        Me.Controls.Add(Me.txtTypeDescription)
        Me.Controls.Add(Me.lblTypeDescriptionText)
        Me.Controls.Add(Me.lblBrandText)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManufactureBrandType"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manufacturer Brand Type"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
