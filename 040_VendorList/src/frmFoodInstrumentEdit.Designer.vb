Partial Class frmFoodInstrumentEdit
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblWICCategories As System.Windows.Forms.Label
    Friend WithEvents lblFoodInstrumentType As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkLowVariance As System.Windows.Forms.CheckBox
    Friend WithEvents grpFoodInstrumentTypeItems As System.Windows.Forms.GroupBox
    Friend WithEvents dgFoodInstrumentTypeItems As WIC.Windows.Common.DataGrid
    Friend WithEvents lblFoodInstrumentTypeValue As System.Windows.Forms.Label
    Friend WithEvents lblWICCategoryValue As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpFoodInstrumentTypeItems = New System.Windows.Forms.GroupBox
        Me.dgFoodInstrumentTypeItems = New WIC.Windows.Common.DataGrid
        Me.lblWICCategories = New System.Windows.Forms.Label
        Me.lblFoodInstrumentType = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.chkLowVariance = New System.Windows.Forms.CheckBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblFoodInstrumentTypeValue = New System.Windows.Forms.Label
        Me.lblWICCategoryValue = New System.Windows.Forms.Label
        Me.grpFoodInstrumentTypeItems.SuspendLayout()
        CType(Me.dgFoodInstrumentTypeItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpFoodInstrumentTypeItems
        '
        Me.grpFoodInstrumentTypeItems.Controls.Add(Me.dgFoodInstrumentTypeItems)
        Me.grpFoodInstrumentTypeItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFoodInstrumentTypeItems.Location = New System.Drawing.Point(8, 51)
        Me.grpFoodInstrumentTypeItems.Name = "grpFoodInstrumentTypeItems"
        Me.grpFoodInstrumentTypeItems.Size = New System.Drawing.Size(722, 233)
        Me.grpFoodInstrumentTypeItems.TabIndex = 5
        Me.grpFoodInstrumentTypeItems.TabStop = False
        Me.grpFoodInstrumentTypeItems.Text = "Food Instrument Type Items"
        '
        'dgFoodInstrumentTypeItems
        '
        Me.dgFoodInstrumentTypeItems.CaptionVisible = False
        Me.dgFoodInstrumentTypeItems.DataMember = ""
        Me.dgFoodInstrumentTypeItems.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgFoodInstrumentTypeItems.Location = New System.Drawing.Point(15, 19)
        Me.dgFoodInstrumentTypeItems.Mode = WIC.Windows.Common.SelectionMode.Cell
        Me.dgFoodInstrumentTypeItems.Name = "dgFoodInstrumentTypeItems"
        Me.dgFoodInstrumentTypeItems.Size = New System.Drawing.Size(696, 199)
        Me.dgFoodInstrumentTypeItems.TabIndex = 0
        '
        'lblWICCategories
        '
        Me.lblWICCategories.Location = New System.Drawing.Point(291, 13)
        Me.lblWICCategories.Name = "lblWICCategories"
        Me.lblWICCategories.Size = New System.Drawing.Size(80, 19)
        Me.lblWICCategories.TabIndex = 2
        Me.lblWICCategories.Text = "WIC Category"
        Me.lblWICCategories.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFoodInstrumentType
        '
        Me.lblFoodInstrumentType.Location = New System.Drawing.Point(20, 13)
        Me.lblFoodInstrumentType.Name = "lblFoodInstrumentType"
        Me.lblFoodInstrumentType.Size = New System.Drawing.Size(116, 19)
        Me.lblFoodInstrumentType.TabIndex = 0
        Me.lblFoodInstrumentType.Text = "Food Instrument Type"
        Me.lblFoodInstrumentType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(660, 296)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(580, 296)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'chkLowVariance
        '
        Me.chkLowVariance.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLowVariance.Location = New System.Drawing.Point(580, 14)
        Me.chkLowVariance.Name = "chkLowVariance"
        Me.chkLowVariance.Size = New System.Drawing.Size(104, 19)
        Me.chkLowVariance.TabIndex = 4
        Me.chkLowVariance.Text = "Low Variance"
        '
        'lblFoodInstrumentTypeValue
        '
        Me.lblFoodInstrumentTypeValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFoodInstrumentTypeValue.Location = New System.Drawing.Point(142, 13)
        Me.lblFoodInstrumentTypeValue.Name = "lblFoodInstrumentTypeValue"
        Me.lblFoodInstrumentTypeValue.Size = New System.Drawing.Size(143, 19)
        Me.lblFoodInstrumentTypeValue.TabIndex = 8
        Me.lblFoodInstrumentTypeValue.Text = "FI Type"
        Me.lblFoodInstrumentTypeValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWICCategoryValue
        '
        Me.lblWICCategoryValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblWICCategoryValue.Location = New System.Drawing.Point(377, 13)
        Me.lblWICCategoryValue.Name = "lblWICCategoryValue"
        Me.lblWICCategoryValue.Size = New System.Drawing.Size(75, 19)
        Me.lblWICCategoryValue.TabIndex = 9
        Me.lblWICCategoryValue.Text = "WIC Category"
        Me.lblWICCategoryValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmFoodInstrumentEdit
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(742, 326)
        Me.Controls.Add(Me.lblWICCategoryValue)
        Me.Controls.Add(Me.lblFoodInstrumentTypeValue)
        Me.Controls.Add(Me.chkLowVariance)
        Me.Controls.Add(Me.grpFoodInstrumentTypeItems)
        Me.Controls.Add(Me.lblWICCategories)
        Me.Controls.Add(Me.lblFoodInstrumentType)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Food_Instrument_Type_Edit_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFoodInstrumentEdit"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Food Instrument Type"
        Me.grpFoodInstrumentTypeItems.ResumeLayout(False)
        CType(Me.dgFoodInstrumentTypeItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
