Namespace WIC.Windows.Inventory
Partial Class frmPackagingConfiguration

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
    Friend WithEvents lblProductValue As System.Windows.Forms.Label
    Friend WithEvents cboUOM As System.Windows.Forms.ComboBox
    Friend WithEvents lblNoOfProductUnits As System.Windows.Forms.Label
    Friend WithEvents lblEstimatedPackaging As System.Windows.Forms.Label
    Friend WithEvents lblUOM As System.Windows.Forms.Label
    Friend WithEvents lblProductText As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents uneEstimatedPackaging As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents uneNoOfProductUnits As WIC.Windows.Common.UltraNumericEditorControl
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblProductText = New System.Windows.Forms.Label
        Me.lblUOM = New System.Windows.Forms.Label
        Me.lblNoOfProductUnits = New System.Windows.Forms.Label
        Me.lblEstimatedPackaging = New System.Windows.Forms.Label
        Me.cboUOM = New System.Windows.Forms.ComboBox
        Me.lblProductValue = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.uneEstimatedPackaging = New WIC.Windows.Common.UltraNumericEditorControl
        Me.uneNoOfProductUnits = New WIC.Windows.Common.UltraNumericEditorControl
        CType(Me.uneEstimatedPackaging, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNoOfProductUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(328, 128)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(408, 128)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'lblProductText
        '
        Me.lblProductText.Location = New System.Drawing.Point(40, 16)
        Me.lblProductText.Name = "lblProductText"
        Me.lblProductText.Size = New System.Drawing.Size(47, 16)
        Me.lblProductText.TabIndex = 0
        Me.lblProductText.Text = "Product"
        Me.lblProductText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUOM
        '
        Me.lblUOM.Location = New System.Drawing.Point(24, 44)
        Me.lblUOM.Name = "lblUOM"
        Me.lblUOM.Size = New System.Drawing.Size(64, 16)
        Me.lblUOM.TabIndex = 2
        Me.lblUOM.Text = "Packaging"
        Me.lblUOM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNoOfProductUnits
        '
        Me.lblNoOfProductUnits.Location = New System.Drawing.Point(16, 76)
        Me.lblNoOfProductUnits.Name = "lblNoOfProductUnits"
        Me.lblNoOfProductUnits.Size = New System.Drawing.Size(188, 16)
        Me.lblNoOfProductUnits.TabIndex = 4
        Me.lblNoOfProductUnits.Text = "Number of Product Units in Package"
        Me.lblNoOfProductUnits.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEstimatedPackaging
        '
        Me.lblEstimatedPackaging.Location = New System.Drawing.Point(64, 104)
        Me.lblEstimatedPackaging.Name = "lblEstimatedPackaging"
        Me.lblEstimatedPackaging.Size = New System.Drawing.Size(140, 16)
        Me.lblEstimatedPackaging.TabIndex = 6
        Me.lblEstimatedPackaging.Text = "Estimated Packaging Price"
        Me.lblEstimatedPackaging.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboUOM
        '
        Me.cboUOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUOM.Location = New System.Drawing.Point(96, 41)
        Me.cboUOM.Name = "cboUOM"
        Me.cboUOM.Size = New System.Drawing.Size(380, 21)
        Me.cboUOM.TabIndex = 3
        Me.cboUOM.Tag = "UOM"
        '
        'lblProductValue
        '
        Me.lblProductValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblProductValue.Location = New System.Drawing.Point(96, 16)
        Me.lblProductValue.Name = "lblProductValue"
        Me.lblProductValue.Size = New System.Drawing.Size(376, 16)
        Me.lblProductValue.TabIndex = 1
        '
        'uneEstimatedPackaging
        '
        Me.uneEstimatedPackaging.Location = New System.Drawing.Point(212, 99)
        Me.uneEstimatedPackaging.MaskInput = "$n,nnn.nn"
        Me.uneEstimatedPackaging.MaxValue = 10000
        Me.uneEstimatedPackaging.MinValue = 0
        Me.uneEstimatedPackaging.Name = "uneEstimatedPackaging"
        Me.uneEstimatedPackaging.Nullable = True
        Me.uneEstimatedPackaging.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.uneEstimatedPackaging.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneEstimatedPackaging.Size = New System.Drawing.Size(96, 21)
        Me.uneEstimatedPackaging.TabIndex = 7
        Me.uneEstimatedPackaging.TabNavigation = CType(0, Global.Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation)
        Me.uneEstimatedPackaging.Tag = "Estimated Price"
        Me.uneEstimatedPackaging.Value = Nothing
        '
        'uneNoOfProductUnits
        '
        Me.uneNoOfProductUnits.Location = New System.Drawing.Point(212, 71)
        Me.uneNoOfProductUnits.MaskInput = "nnnnnn"
        Me.uneNoOfProductUnits.MaxValue = 999999
        Me.uneNoOfProductUnits.MinValue = 0
        Me.uneNoOfProductUnits.Name = "uneNoOfProductUnits"
        Me.uneNoOfProductUnits.Nullable = True
        Me.uneNoOfProductUnits.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNoOfProductUnits.Size = New System.Drawing.Size(96, 21)
        Me.uneNoOfProductUnits.TabIndex = 5
        Me.uneNoOfProductUnits.TabNavigation = CType(0, Global.Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation)
        Me.uneNoOfProductUnits.Tag = "NoOfProductUnits"
        Me.uneNoOfProductUnits.Value = Nothing
        '
        'frmPackagingConfiguration
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(490, 160)
        Me.Controls.Add(Me.uneNoOfProductUnits)
        Me.Controls.Add(Me.uneEstimatedPackaging)
        Me.Controls.Add(Me.lblProductValue)
        Me.Controls.Add(Me.cboUOM)
        Me.Controls.Add(Me.lblEstimatedPackaging)
        Me.Controls.Add(Me.lblNoOfProductUnits)
        Me.Controls.Add(Me.lblUOM)
        Me.Controls.Add(Me.lblProductText)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "SO\Packaging_Configuration_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPackagingConfiguration"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Packaging Configuration"
        CType(Me.uneEstimatedPackaging, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNoOfProductUnits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
