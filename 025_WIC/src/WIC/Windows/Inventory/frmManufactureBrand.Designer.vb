Namespace WIC.Windows.Inventory
Partial Public Class frmManufactureBrand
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblManufacturerText As System.Windows.Forms.Label
    Friend WithEvents lblBrandNameText As System.Windows.Forms.Label
    Friend WithEvents txtBrandName As System.Windows.Forms.TextBox
    Friend WithEvents cboManufacturer As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblManufacturerText = New System.Windows.Forms.Label
        Me.lblBrandNameText = New System.Windows.Forms.Label
        Me.txtBrandName = New System.Windows.Forms.TextBox
        Me.cboManufacturer = New System.Windows.Forms.ComboBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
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
        'lblManufacturerText
        '
        Me.lblManufacturerText.Location = New System.Drawing.Point(16, 16)
        Me.lblManufacturerText.Name = "lblManufacturerText"
        Me.lblManufacturerText.Size = New System.Drawing.Size(72, 16)
        Me.lblManufacturerText.TabIndex = 0
        Me.lblManufacturerText.Text = "Manufacturer"
        '
        'lblBrandNameText
        '
        Me.lblBrandNameText.Location = New System.Drawing.Point(16, 48)
        Me.lblBrandNameText.Name = "lblBrandNameText"
        Me.lblBrandNameText.Size = New System.Drawing.Size(72, 16)
        Me.lblBrandNameText.TabIndex = 2
        Me.lblBrandNameText.Text = "Brand Name"
        '
        'txtBrandName
        '
        Me.txtBrandName.Location = New System.Drawing.Point(96, 46)
        Me.txtBrandName.MaxLength = 30
        Me.txtBrandName.Name = "txtBrandName"
        Me.txtBrandName.Size = New System.Drawing.Size(216, 20)
        Me.txtBrandName.TabIndex = 3
        Me.txtBrandName.Tag = "BrandName"
        Me.txtBrandName.Text = ""
        '
        'cboManufacturer
        '
        Me.cboManufacturer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboManufacturer.Location = New System.Drawing.Point(96, 16)
        Me.cboManufacturer.Name = "cboManufacturer"
        Me.cboManufacturer.Size = New System.Drawing.Size(216, 21)
        Me.cboManufacturer.TabIndex = 1
        Me.cboManufacturer.Tag = "Manufacturer"
        '
        'frmManufactureBrand
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(322, 112)
        Me.Controls.Add(Me.cboManufacturer)
        Me.Controls.Add(Me.txtBrandName)
        Me.Controls.Add(Me.lblBrandNameText)
        Me.Controls.Add(Me.lblManufacturerText)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "SO\Manufacturer_Brand_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManufactureBrand"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manufacturer Brand"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
