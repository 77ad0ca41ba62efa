<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateFoodPackage
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblDefaultFoodPackageID As System.Windows.Forms.Label
    Friend WithEvents cboWIC As System.Windows.Forms.ComboBox
    Friend WithEvents lblWICCategory As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtFoodPackageID As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents cboAgeCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblAgeCategory As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.cboWIC = New System.Windows.Forms.ComboBox
        Me.lblWICCategory = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblDefaultFoodPackageID = New System.Windows.Forms.Label
        Me.txtFoodPackageID = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblAgeCategory = New System.Windows.Forms.Label
        Me.cboAgeCategory = New System.Windows.Forms.ComboBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(296, 120)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(216, 120)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'cboWIC
        '
        Me.cboWIC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWIC.ItemHeight = 14
        Me.cboWIC.Location = New System.Drawing.Point(160, 64)
        Me.cboWIC.Name = "cboWIC"
        Me.cboWIC.Size = New System.Drawing.Size(249, 21)
        Me.cboWIC.TabIndex = 3
        Me.cboWIC.Tag = " PrescriptionId"
        '
        'lblWICCategory
        '
        Me.lblWICCategory.Location = New System.Drawing.Point(56, 65)
        Me.lblWICCategory.Name = "lblWICCategory"
        Me.lblWICCategory.Size = New System.Drawing.Size(96, 20)
        Me.lblWICCategory.TabIndex = 4
        Me.lblWICCategory.Text = "WIC Category"
        Me.lblWICCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(32, 40)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(120, 20)
        Me.lblDescription.TabIndex = 2
        Me.lblDescription.Text = "Internal Description"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDefaultFoodPackageID
        '
        Me.lblDefaultFoodPackageID.Enabled = False
        Me.lblDefaultFoodPackageID.Location = New System.Drawing.Point(8, 14)
        Me.lblDefaultFoodPackageID.Name = "lblDefaultFoodPackageID"
        Me.lblDefaultFoodPackageID.Size = New System.Drawing.Size(144, 20)
        Me.lblDefaultFoodPackageID.TabIndex = 0
        Me.lblDefaultFoodPackageID.Text = "Default Food Package ID"
        Me.lblDefaultFoodPackageID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFoodPackageID
        '
        Me.txtFoodPackageID.Enabled = False
        Me.txtFoodPackageID.Location = New System.Drawing.Point(160, 14)
        Me.txtFoodPackageID.Name = "txtFoodPackageID"
        Me.txtFoodPackageID.Size = New System.Drawing.Size(40, 20)
        Me.txtFoodPackageID.TabIndex = 1
        Me.txtFoodPackageID.Text = ""
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(160, 40)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(249, 20)
        Me.txtDescription.TabIndex = 2
        Me.txtDescription.Tag = "InternalDescription"
        Me.txtDescription.Text = ""
        '
        'lblAgeCategory
        '
        Me.lblAgeCategory.Location = New System.Drawing.Point(48, 88)
        Me.lblAgeCategory.Name = "lblAgeCategory"
        Me.lblAgeCategory.Size = New System.Drawing.Size(104, 20)
        Me.lblAgeCategory.TabIndex = 12
        Me.lblAgeCategory.Text = "Age Category"
        Me.lblAgeCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAgeCategory
        '
        Me.cboAgeCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgeCategory.ItemHeight = 14
        Me.cboAgeCategory.Location = New System.Drawing.Point(160, 88)
        Me.cboAgeCategory.Name = "cboAgeCategory"
        Me.cboAgeCategory.Size = New System.Drawing.Size(248, 21)
        Me.cboAgeCategory.TabIndex = 4
        Me.cboAgeCategory.Tag = "AgeCategoryId"
        '
        'frmUpdateFoodPackage
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(418, 152)
        Me.Controls.Add(Me.lblAgeCategory)
        Me.Controls.Add(Me.cboAgeCategory)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtFoodPackageID)
        Me.Controls.Add(Me.lblWICCategory)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblDefaultFoodPackageID)
        Me.Controls.Add(Me.cboWIC)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Default_Food_Package_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateFoodPackage"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

End Class
