<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlAddressManager
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.btnCancel = New System.Windows.Forms.Button
        Me.bttnOK = New System.Windows.Forms.Button
        Me.cboCounty = New System.Windows.Forms.ComboBox
        Me.cboState = New System.Windows.Forms.ComboBox
        Me.lblZip = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.cboCity = New System.Windows.Forms.ComboBox
        Me.lblState = New System.Windows.Forms.Label
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.lblAddress1 = New System.Windows.Forms.Label
        Me.lblCounty = New System.Windows.Forms.Label
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel
        Me.PnlTitle = New System.Windows.Forms.Panel
        Me.chkSameAsPhysical = New System.Windows.Forms.CheckBox
        Me.lblAddressTypeVal = New System.Windows.Forms.Label
        Me.LblAddressType = New System.Windows.Forms.Label
        Me.pnlAddress1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlAddress2 = New System.Windows.Forms.Panel
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.pnlCounty = New System.Windows.Forms.Panel
        Me.tblCounty = New System.Windows.Forms.TableLayoutPanel
        Me.txtCounty = New System.Windows.Forms.TextBox
        Me.pnlState = New System.Windows.Forms.Panel
        Me.pnlZip = New System.Windows.Forms.Panel
        Me.umeZip = New WIC.Windows.Common.ZipControl
        Me.pnlDefaultButtons = New System.Windows.Forms.Panel
        Me.btnLookup = New System.Windows.Forms.Button
        Me.pnlCity = New System.Windows.Forms.Panel
        Me.tblCity = New System.Windows.Forms.TableLayoutPanel
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.tblMain.SuspendLayout()
        Me.PnlTitle.SuspendLayout()
        Me.pnlAddress1.SuspendLayout()
        Me.pnlAddress2.SuspendLayout()
        Me.pnlCounty.SuspendLayout()
        Me.tblCounty.SuspendLayout()
        Me.pnlState.SuspendLayout()
        Me.pnlZip.SuspendLayout()
        Me.pnlDefaultButtons.SuspendLayout()
        Me.pnlCity.SuspendLayout()
        Me.tblCity.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Enabled = False
        Me.btnCancel.Location = New System.Drawing.Point(243, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(60, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Visible = False
        '
        'bttnOK
        '
        Me.bttnOK.Enabled = False
        Me.bttnOK.Location = New System.Drawing.Point(190, 3)
        Me.bttnOK.Name = "bttnOK"
        Me.bttnOK.Size = New System.Drawing.Size(48, 23)
        Me.bttnOK.TabIndex = 1
        Me.bttnOK.Text = "OK"
        Me.bttnOK.UseVisualStyleBackColor = True
        Me.bttnOK.Visible = False
        '
        'cboCounty
        '
        Me.cboCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCounty.ItemHeight = 14
        Me.cboCounty.Location = New System.Drawing.Point(3, 3)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(200, 21)
        Me.cboCounty.TabIndex = 0
        Me.cboCounty.Tag = "Vendor County"
        Me.cboCounty.Visible = False
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.ItemHeight = 14
        Me.cboState.Location = New System.Drawing.Point(82, 0)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(48, 21)
        Me.cboState.TabIndex = 0
        Me.cboState.Tag = "Vendor State"
        '
        'lblZip
        '
        Me.lblZip.BackColor = System.Drawing.Color.Transparent
        Me.lblZip.Location = New System.Drawing.Point(24, 0)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(48, 23)
        Me.lblZip.TabIndex = 0
        Me.lblZip.Text = "ZIP"
        Me.lblZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCity
        '
        Me.lblCity.BackColor = System.Drawing.Color.Transparent
        Me.lblCity.Location = New System.Drawing.Point(24, 0)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(48, 23)
        Me.lblCity.TabIndex = 0
        Me.lblCity.Text = "City"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCity
        '
        Me.cboCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCity.ItemHeight = 14
        Me.cboCity.Location = New System.Drawing.Point(3, 3)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(200, 21)
        Me.cboCity.TabIndex = 0
        Me.cboCity.Tag = "Vendor City"
        '
        'lblState
        '
        Me.lblState.BackColor = System.Drawing.Color.Transparent
        Me.lblState.Location = New System.Drawing.Point(24, 0)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(48, 23)
        Me.lblState.TabIndex = 0
        Me.lblState.Text = "State"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(82, 0)
        Me.txtAddress1.MaxLength = 50
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(325, 20)
        Me.txtAddress1.TabIndex = 0
        Me.txtAddress1.Tag = "Address"
        '
        'lblAddress1
        '
        Me.lblAddress1.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress1.Location = New System.Drawing.Point(24, 0)
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Size = New System.Drawing.Size(48, 23)
        Me.lblAddress1.TabIndex = 0
        Me.lblAddress1.Text = "Address"
        Me.lblAddress1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCounty
        '
        Me.lblCounty.BackColor = System.Drawing.Color.Transparent
        Me.lblCounty.Location = New System.Drawing.Point(24, 0)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(48, 23)
        Me.lblCounty.TabIndex = 0
        Me.lblCounty.Text = "County"
        Me.lblCounty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tblMain
        '
        Me.tblMain.AutoSize = True
        Me.tblMain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblMain.ColumnCount = 1
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tblMain.Controls.Add(Me.PnlTitle, 0, 0)
        Me.tblMain.Controls.Add(Me.pnlAddress1, 0, 1)
        Me.tblMain.Controls.Add(Me.pnlAddress2, 0, 2)
        Me.tblMain.Controls.Add(Me.pnlCounty, 0, 3)
        Me.tblMain.Controls.Add(Me.pnlState, 0, 5)
        Me.tblMain.Controls.Add(Me.pnlZip, 0, 6)
        Me.tblMain.Controls.Add(Me.pnlDefaultButtons, 0, 1)
        Me.tblMain.Controls.Add(Me.pnlCity, 0, 5)
        Me.tblMain.Location = New System.Drawing.Point(5, 5)
        Me.tblMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tblMain.MinimumSize = New System.Drawing.Size(309, 0)
        Me.tblMain.Name = "tblMain"
        Me.tblMain.RowCount = 8
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblMain.Size = New System.Drawing.Size(416, 296)
        Me.tblMain.TabIndex = 0
        '
        'PnlTitle
        '
        Me.PnlTitle.AutoSize = True
        Me.PnlTitle.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PnlTitle.Controls.Add(Me.chkSameAsPhysical)
        Me.PnlTitle.Controls.Add(Me.lblAddressTypeVal)
        Me.PnlTitle.Controls.Add(Me.LblAddressType)
        Me.PnlTitle.Location = New System.Drawing.Point(3, 3)
        Me.PnlTitle.Name = "PnlTitle"
        Me.PnlTitle.Size = New System.Drawing.Size(324, 20)
        Me.PnlTitle.TabIndex = 8
        '
        'chkSameAsPhysical
        '
        Me.chkSameAsPhysical.AutoSize = True
        Me.chkSameAsPhysical.Location = New System.Drawing.Point(212, 0)
        Me.chkSameAsPhysical.Name = "chkSameAsPhysical"
        Me.chkSameAsPhysical.Size = New System.Drawing.Size(109, 17)
        Me.chkSameAsPhysical.TabIndex = 0
        Me.chkSameAsPhysical.Text = "Same as Physical"
        Me.chkSameAsPhysical.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkSameAsPhysical.UseVisualStyleBackColor = True
        '
        'lblAddressTypeVal
        '
        Me.lblAddressTypeVal.BackColor = System.Drawing.Color.Transparent
        Me.lblAddressTypeVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAddressTypeVal.Location = New System.Drawing.Point(82, -1)
        Me.lblAddressTypeVal.Name = "lblAddressTypeVal"
        Me.lblAddressTypeVal.Size = New System.Drawing.Size(102, 18)
        Me.lblAddressTypeVal.TabIndex = 0
        '
        'LblAddressType
        '
        Me.LblAddressType.BackColor = System.Drawing.Color.Transparent
        Me.LblAddressType.Location = New System.Drawing.Point(-2, -1)
        Me.LblAddressType.Name = "LblAddressType"
        Me.LblAddressType.Size = New System.Drawing.Size(74, 18)
        Me.LblAddressType.TabIndex = 0
        Me.LblAddressType.Text = "Address Type"
        '
        'pnlAddress1
        '
        Me.pnlAddress1.AutoSize = True
        Me.pnlAddress1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlAddress1.Controls.Add(Me.Label1)
        Me.pnlAddress1.Controls.Add(Me.lblAddress1)
        Me.pnlAddress1.Controls.Add(Me.txtAddress1)
        Me.pnlAddress1.Location = New System.Drawing.Point(3, 58)
        Me.pnlAddress1.Name = "pnlAddress1"
        Me.pnlAddress1.Size = New System.Drawing.Size(410, 23)
        Me.pnlAddress1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(5, -41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Address"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlAddress2
        '
        Me.pnlAddress2.AutoSize = True
        Me.pnlAddress2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlAddress2.Controls.Add(Me.txtAddress2)
        Me.pnlAddress2.Location = New System.Drawing.Point(3, 87)
        Me.pnlAddress2.Name = "pnlAddress2"
        Me.pnlAddress2.Size = New System.Drawing.Size(410, 23)
        Me.pnlAddress2.TabIndex = 3
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(82, 0)
        Me.txtAddress2.MaxLength = 50
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(325, 20)
        Me.txtAddress2.TabIndex = 0
        Me.txtAddress2.Tag = "Address2"
        '
        'pnlCounty
        '
        Me.pnlCounty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCounty.AutoSize = True
        Me.pnlCounty.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlCounty.Controls.Add(Me.lblCounty)
        Me.pnlCounty.Controls.Add(Me.tblCounty)
        Me.pnlCounty.Location = New System.Drawing.Point(3, 116)
        Me.pnlCounty.Name = "pnlCounty"
        Me.pnlCounty.Size = New System.Drawing.Size(410, 56)
        Me.pnlCounty.TabIndex = 4
        '
        'tblCounty
        '
        Me.tblCounty.AutoSize = True
        Me.tblCounty.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblCounty.ColumnCount = 1
        Me.tblCounty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tblCounty.Controls.Add(Me.cboCounty, 0, 0)
        Me.tblCounty.Controls.Add(Me.txtCounty, 0, 1)
        Me.tblCounty.Location = New System.Drawing.Point(79, 0)
        Me.tblCounty.Name = "tblCounty"
        Me.tblCounty.RowCount = 2
        Me.tblCounty.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblCounty.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblCounty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblCounty.Size = New System.Drawing.Size(206, 53)
        Me.tblCounty.TabIndex = 3
        '
        'txtCounty
        '
        Me.txtCounty.Location = New System.Drawing.Point(3, 30)
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.Size = New System.Drawing.Size(150, 20)
        Me.txtCounty.TabIndex = 1
        '
        'pnlState
        '
        Me.pnlState.AutoSize = True
        Me.pnlState.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlState.Controls.Add(Me.lblState)
        Me.pnlState.Controls.Add(Me.cboState)
        Me.pnlState.Location = New System.Drawing.Point(3, 240)
        Me.pnlState.Name = "pnlState"
        Me.pnlState.Size = New System.Drawing.Size(133, 24)
        Me.pnlState.TabIndex = 6
        '
        'pnlZip
        '
        Me.pnlZip.AutoSize = True
        Me.pnlZip.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlZip.Controls.Add(Me.lblZip)
        Me.pnlZip.Controls.Add(Me.umeZip)
        Me.pnlZip.Location = New System.Drawing.Point(3, 270)
        Me.pnlZip.Name = "pnlZip"
        Me.pnlZip.Size = New System.Drawing.Size(153, 23)
        Me.pnlZip.TabIndex = 7
        '
        'umeZip
        '
        Me.umeZip.Location = New System.Drawing.Point(82, 0)
        Me.umeZip.Mask = "99999-9999"
        Me.umeZip.Name = "umeZip"
        Me.umeZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeZip.Size = New System.Drawing.Size(68, 20)
        Me.umeZip.TabIndex = 0
        Me.umeZip.Tag = "ZIP"
        Me.umeZip.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'pnlDefaultButtons
        '
        Me.pnlDefaultButtons.AutoSize = True
        Me.pnlDefaultButtons.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlDefaultButtons.Controls.Add(Me.btnLookup)
        Me.pnlDefaultButtons.Controls.Add(Me.bttnOK)
        Me.pnlDefaultButtons.Controls.Add(Me.btnCancel)
        Me.pnlDefaultButtons.Location = New System.Drawing.Point(0, 26)
        Me.pnlDefaultButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlDefaultButtons.Name = "pnlDefaultButtons"
        Me.pnlDefaultButtons.Size = New System.Drawing.Size(306, 29)
        Me.pnlDefaultButtons.TabIndex = 1
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(3, 3)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(75, 23)
        Me.btnLookup.TabIndex = 0
        Me.btnLookup.Text = "&Lookup"
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'pnlCity
        '
        Me.pnlCity.AutoSize = True
        Me.pnlCity.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlCity.Controls.Add(Me.lblCity)
        Me.pnlCity.Controls.Add(Me.tblCity)
        Me.pnlCity.Location = New System.Drawing.Point(3, 178)
        Me.pnlCity.Name = "pnlCity"
        Me.pnlCity.Size = New System.Drawing.Size(315, 56)
        Me.pnlCity.TabIndex = 5
        '
        'tblCity
        '
        Me.tblCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblCity.AutoSize = True
        Me.tblCity.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblCity.ColumnCount = 1
        Me.tblCity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tblCity.Controls.Add(Me.cboCity, 0, 0)
        Me.tblCity.Controls.Add(Me.txtCity, 0, 1)
        Me.tblCity.Location = New System.Drawing.Point(79, 0)
        Me.tblCity.Name = "tblCity"
        Me.tblCity.RowCount = 2
        Me.tblCity.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblCity.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblCity.Size = New System.Drawing.Size(206, 53)
        Me.tblCity.TabIndex = 3
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(3, 30)
        Me.txtCity.MaxLength = 30
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(200, 20)
        Me.txtCity.TabIndex = 1
        Me.txtCity.Tag = "City"
        '
        'ctlAddressManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.tblMain)
        Me.Name = "ctlAddressManager"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Size = New System.Drawing.Size(426, 306)
        Me.tblMain.ResumeLayout(False)
        Me.tblMain.PerformLayout()
        Me.PnlTitle.ResumeLayout(False)
        Me.PnlTitle.PerformLayout()
        Me.pnlAddress1.ResumeLayout(False)
        Me.pnlAddress1.PerformLayout()
        Me.pnlAddress2.ResumeLayout(False)
        Me.pnlAddress2.PerformLayout()
        Me.pnlCounty.ResumeLayout(False)
        Me.pnlCounty.PerformLayout()
        Me.tblCounty.ResumeLayout(False)
        Me.tblCounty.PerformLayout()
        Me.pnlState.ResumeLayout(False)
        Me.pnlZip.ResumeLayout(False)
        Me.pnlZip.PerformLayout()
        Me.pnlDefaultButtons.ResumeLayout(False)
        Me.pnlCity.ResumeLayout(False)
        Me.pnlCity.PerformLayout()
        Me.tblCity.ResumeLayout(False)
        Me.tblCity.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents bttnOK As System.Windows.Forms.Button
    Friend WithEvents cboCounty As System.Windows.Forms.ComboBox
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents umeZip As WIC.Windows.Common.ZipControl
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents cboCity As System.Windows.Forms.ComboBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress1 As System.Windows.Forms.Label
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents tblMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlDefaultButtons As System.Windows.Forms.Panel
    Friend WithEvents pnlAddress1 As System.Windows.Forms.Panel
    Friend WithEvents pnlAddress2 As System.Windows.Forms.Panel
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents pnlCounty As System.Windows.Forms.Panel
    Friend WithEvents pnlCity As System.Windows.Forms.Panel
    Friend WithEvents pnlState As System.Windows.Forms.Panel
    Friend WithEvents pnlZip As System.Windows.Forms.Panel
    Friend WithEvents txtCounty As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents tblCounty As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tblCity As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PnlTitle As System.Windows.Forms.Panel
    Friend WithEvents LblAddressType As System.Windows.Forms.Label
    Friend WithEvents lblAddressTypeVal As System.Windows.Forms.Label
    Friend WithEvents chkSameAsPhysical As System.Windows.Forms.CheckBox
    Public WithEvents btnLookup As System.Windows.Forms.Button
End Class
