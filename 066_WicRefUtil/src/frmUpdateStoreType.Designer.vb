Partial Class frmUpdateStoreType
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblStoreTypeId As System.Windows.Forms.Label
    Friend WithEvents lblVendorType As System.Windows.Forms.Label
    Friend WithEvents cboStoreTypes As System.Windows.Forms.ComboBox
    Friend WithEvents lblStoreTypeID_That_Contains_A_Value As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblStoreTypeId = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblVendorType = New System.Windows.Forms.Label
        Me.cboStoreTypes = New System.Windows.Forms.ComboBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblStoreTypeID_That_Contains_A_Value = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(344, 114)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(260, 114)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(112, 36)
        Me.txtDescription.MaxLength = 40
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(307, 20)
        Me.txtDescription.TabIndex = 2
        Me.txtDescription.Tag = "Description"
        '
        'lblStoreTypeId
        '
        Me.lblStoreTypeId.Location = New System.Drawing.Point(0, 12)
        Me.lblStoreTypeId.Name = "lblStoreTypeId"
        Me.lblStoreTypeId.Size = New System.Drawing.Size(80, 20)
        Me.lblStoreTypeId.TabIndex = 0
        Me.lblStoreTypeId.Text = "Store Type ID"
        Me.lblStoreTypeId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(8, 36)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(72, 20)
        Me.lblDescription.TabIndex = 0
        Me.lblDescription.Text = "Description"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorType
        '
        Me.lblVendorType.Location = New System.Drawing.Point(8, 65)
        Me.lblVendorType.Name = "lblVendorType"
        Me.lblVendorType.Size = New System.Drawing.Size(72, 20)
        Me.lblVendorType.TabIndex = 0
        Me.lblVendorType.Text = "Vendor Type"
        Me.lblVendorType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStoreTypes
        '
        Me.cboStoreTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStoreTypes.Location = New System.Drawing.Point(112, 64)
        Me.cboStoreTypes.Name = "cboStoreTypes"
        Me.cboStoreTypes.Size = New System.Drawing.Size(263, 21)
        Me.cboStoreTypes.TabIndex = 3
        Me.cboStoreTypes.Tag = "VendorType"
        '
        'lblStoreTypeID_That_Contains_A_Value
        '
        Me.lblStoreTypeID_That_Contains_A_Value.AutoSize = True
        Me.lblStoreTypeID_That_Contains_A_Value.BackColor = System.Drawing.SystemColors.Control
        Me.lblStoreTypeID_That_Contains_A_Value.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStoreTypeID_That_Contains_A_Value.Location = New System.Drawing.Point(112, 16)
        Me.lblStoreTypeID_That_Contains_A_Value.Name = "lblStoreTypeID_That_Contains_A_Value"
        Me.lblStoreTypeID_That_Contains_A_Value.Size = New System.Drawing.Size(0, 13)
        Me.lblStoreTypeID_That_Contains_A_Value.TabIndex = 6
        '
        'frmUpdateStoreType
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(431, 150)
        Me.Controls.Add(Me.lblStoreTypeID_That_Contains_A_Value)
        Me.Controls.Add(Me.cboStoreTypes)
        Me.Controls.Add(Me.lblVendorType)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblStoreTypeId)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtDescription)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Store_Type_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateStoreType"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Reference Dictionary Entry"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
