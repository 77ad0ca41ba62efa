<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHHEBTAccount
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.txtCounty = New System.Windows.Forms.TextBox
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.txtZip = New System.Windows.Forms.TextBox
        Me.txtState = New System.Windows.Forms.TextBox
        Me.txtTelephone = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.nudDay = New System.Windows.Forms.NumericUpDown
        Me.btnDisplayCard = New System.Windows.Forms.Button
        Me.btnLoadCard = New System.Windows.Forms.Button
        Me.btnViewIssuance = New System.Windows.Forms.Button
        Me.btnTerminateCard = New System.Windows.Forms.Button
        Me.btnAssignCard = New System.Windows.Forms.Button
        Me.txtEBTPAN = New System.Windows.Forms.TextBox
        Me.txtMI2 = New System.Windows.Forms.TextBox
        Me.txtFirst2 = New System.Windows.Forms.TextBox
        Me.txtLast2 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtMI1 = New System.Windows.Forms.TextBox
        Me.txtFirst1 = New System.Windows.Forms.TextBox
        Me.txtLast1 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.btnCardHistory = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudDay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Address"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "County"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(304, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 23)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "City"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(32, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 23)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "State"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(104, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 23)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "ZIP"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(264, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 23)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Telephone"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddress
        '
        Me.txtAddress.Enabled = False
        Me.txtAddress.Location = New System.Drawing.Point(72, 17)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(480, 20)
        Me.txtAddress.TabIndex = 6
        Me.txtAddress.Text = ""
        '
        'txtCounty
        '
        Me.txtCounty.Enabled = False
        Me.txtCounty.Location = New System.Drawing.Point(72, 48)
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.Size = New System.Drawing.Size(216, 20)
        Me.txtCounty.TabIndex = 7
        Me.txtCounty.Text = ""
        '
        'txtCity
        '
        Me.txtCity.Enabled = False
        Me.txtCity.Location = New System.Drawing.Point(344, 48)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(208, 20)
        Me.txtCity.TabIndex = 8
        Me.txtCity.Text = ""
        '
        'txtZip
        '
        Me.txtZip.Enabled = False
        Me.txtZip.Location = New System.Drawing.Point(136, 81)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(76, 20)
        Me.txtZip.TabIndex = 9
        Me.txtZip.Text = ""
        '
        'txtState
        '
        Me.txtState.Enabled = False
        Me.txtState.Location = New System.Drawing.Point(72, 81)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(28, 20)
        Me.txtState.TabIndex = 10
        Me.txtState.Text = ""
        '
        'txtTelephone
        '
        Me.txtTelephone.Enabled = False
        Me.txtTelephone.Location = New System.Drawing.Point(344, 81)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Size = New System.Drawing.Size(140, 20)
        Me.txtTelephone.TabIndex = 11
        Me.txtTelephone.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.nudDay)
        Me.GroupBox1.Controls.Add(Me.btnDisplayCard)
        Me.GroupBox1.Controls.Add(Me.btnLoadCard)
        Me.GroupBox1.Controls.Add(Me.btnViewIssuance)
        Me.GroupBox1.Controls.Add(Me.btnTerminateCard)
        Me.GroupBox1.Controls.Add(Me.btnAssignCard)
        Me.GroupBox1.Controls.Add(Me.txtEBTPAN)
        Me.GroupBox1.Controls.Add(Me.txtMI2)
        Me.GroupBox1.Controls.Add(Me.txtFirst2)
        Me.GroupBox1.Controls.Add(Me.txtLast2)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtMI1)
        Me.GroupBox1.Controls.Add(Me.txtFirst1)
        Me.GroupBox1.Controls.Add(Me.txtLast1)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 120)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(544, 320)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "EBT"
        '
        'nudDay
        '
        Me.nudDay.Location = New System.Drawing.Point(152, 160)
        Me.nudDay.Maximum = New Decimal(New Integer() {28, 0, 0, 0})
        Me.nudDay.Name = "nudDay"
        Me.nudDay.Size = New System.Drawing.Size(40, 20)
        Me.nudDay.TabIndex = 27
        Me.nudDay.Tag = "Benefit Period Start Day"
        '
        'btnDisplayCard
        '
        Me.btnDisplayCard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDisplayCard.Location = New System.Drawing.Point(400, 216)
        Me.btnDisplayCard.Name = "btnDisplayCard"
        Me.btnDisplayCard.Size = New System.Drawing.Size(128, 23)
        Me.btnDisplayCard.TabIndex = 26
        Me.btnDisplayCard.Text = "Display EBT Card"
        '
        'btnLoadCard
        '
        Me.btnLoadCard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLoadCard.Location = New System.Drawing.Point(400, 184)
        Me.btnLoadCard.Name = "btnLoadCard"
        Me.btnLoadCard.Size = New System.Drawing.Size(128, 23)
        Me.btnLoadCard.TabIndex = 25
        Me.btnLoadCard.Text = "Load EBT Card"
        '
        'btnViewIssuance
        '
        Me.btnViewIssuance.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnViewIssuance.Location = New System.Drawing.Point(256, 248)
        Me.btnViewIssuance.Name = "btnViewIssuance"
        Me.btnViewIssuance.Size = New System.Drawing.Size(136, 23)
        Me.btnViewIssuance.TabIndex = 24
        Me.btnViewIssuance.Text = "View Aggregated Issuance"
        '
        'btnTerminateCard
        '
        Me.btnTerminateCard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTerminateCard.Location = New System.Drawing.Point(256, 216)
        Me.btnTerminateCard.Name = "btnTerminateCard"
        Me.btnTerminateCard.Size = New System.Drawing.Size(136, 23)
        Me.btnTerminateCard.TabIndex = 23
        Me.btnTerminateCard.Text = "Terminate EBT Card"
        '
        'btnAssignCard
        '
        Me.btnAssignCard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAssignCard.Location = New System.Drawing.Point(256, 184)
        Me.btnAssignCard.Name = "btnAssignCard"
        Me.btnAssignCard.Size = New System.Drawing.Size(136, 23)
        Me.btnAssignCard.TabIndex = 22
        Me.btnAssignCard.Text = "Assign EBT Card"
        '
        'txtEBTPAN
        '
        Me.txtEBTPAN.Enabled = False
        Me.txtEBTPAN.Location = New System.Drawing.Point(80, 185)
        Me.txtEBTPAN.Name = "txtEBTPAN"
        Me.txtEBTPAN.Size = New System.Drawing.Size(160, 20)
        Me.txtEBTPAN.TabIndex = 21
        Me.txtEBTPAN.Tag = "EBT PAN#"
        Me.txtEBTPAN.Text = ""
        '
        'txtMI2
        '
        Me.txtMI2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMI2.Location = New System.Drawing.Point(520, 96)
        Me.txtMI2.MaxLength = 1
        Me.txtMI2.Name = "txtMI2"
        Me.txtMI2.Size = New System.Drawing.Size(16, 20)
        Me.txtMI2.TabIndex = 19
        Me.txtMI2.Tag = "Authorized Representative/Proxy Middle Initial 2"
        Me.txtMI2.Text = ""
        '
        'txtFirst2
        '
        Me.txtFirst2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirst2.Location = New System.Drawing.Point(320, 96)
        Me.txtFirst2.MaxLength = 20
        Me.txtFirst2.Name = "txtFirst2"
        Me.txtFirst2.Size = New System.Drawing.Size(160, 20)
        Me.txtFirst2.TabIndex = 18
        Me.txtFirst2.Tag = "Authorized Representative/Proxy First Name 2"
        Me.txtFirst2.Text = ""
        '
        'txtLast2
        '
        Me.txtLast2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLast2.Location = New System.Drawing.Point(48, 96)
        Me.txtLast2.MaxLength = 25
        Me.txtLast2.Name = "txtLast2"
        Me.txtLast2.Size = New System.Drawing.Size(232, 20)
        Me.txtLast2.TabIndex = 17
        Me.txtLast2.Tag = "Authorized Representative/Proxy Last Name 2"
        Me.txtLast2.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(488, 95)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 23)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "MI"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(288, 98)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 16)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "First"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 95)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 23)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Last"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMI1
        '
        Me.txtMI1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMI1.Location = New System.Drawing.Point(520, 40)
        Me.txtMI1.MaxLength = 1
        Me.txtMI1.Name = "txtMI1"
        Me.txtMI1.Size = New System.Drawing.Size(16, 20)
        Me.txtMI1.TabIndex = 13
        Me.txtMI1.Tag = "Authorized Representative/Proxy Middle Initial 1"
        Me.txtMI1.Text = ""
        '
        'txtFirst1
        '
        Me.txtFirst1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirst1.Location = New System.Drawing.Point(320, 40)
        Me.txtFirst1.MaxLength = 20
        Me.txtFirst1.Name = "txtFirst1"
        Me.txtFirst1.Size = New System.Drawing.Size(160, 20)
        Me.txtFirst1.TabIndex = 12
        Me.txtFirst1.Tag = "Authorized Representative/Proxy First Name 1"
        Me.txtFirst1.Text = ""
        '
        'txtLast1
        '
        Me.txtLast1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLast1.Location = New System.Drawing.Point(48, 40)
        Me.txtLast1.MaxLength = 25
        Me.txtLast1.Name = "txtLast1"
        Me.txtLast1.Size = New System.Drawing.Size(232, 20)
        Me.txtLast1.TabIndex = 11
        Me.txtLast1.Tag = "Authorized Representative/Proxy Last Name 1"
        Me.txtLast1.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(16, 184)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 23)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "EBT PAN#"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(16, 72)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(216, 16)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "Authorized Representative/Proxy Name 2"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(16, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(216, 16)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Authorized Representative/Proxy Name 1"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(16, 159)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(128, 23)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Benefit Period Start Day"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(488, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 23)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "MI"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(288, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 16)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "First"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 23)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Last"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button6.Location = New System.Drawing.Point(16, 448)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(128, 23)
        Me.Button6.TabIndex = 27
        Me.Button6.Text = "Reconcile Transactions"
        '
        'btnCardHistory
        '
        Me.btnCardHistory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCardHistory.Location = New System.Drawing.Point(152, 448)
        Me.btnCardHistory.Name = "btnCardHistory"
        Me.btnCardHistory.Size = New System.Drawing.Size(128, 23)
        Me.btnCardHistory.TabIndex = 28
        Me.btnCardHistory.Text = "EBT Card History"
        '
        'cmdOk
        '
        Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdOk.Location = New System.Drawing.Point(384, 448)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(64, 23)
        Me.cmdOk.TabIndex = 29
        Me.cmdOk.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancel.Location = New System.Drawing.Point(464, 448)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(64, 23)
        Me.cmdCancel.TabIndex = 30
        Me.cmdCancel.Text = "Cancel"
        '
        'frmHHEBTAccount
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(568, 478)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.btnCardHistory)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtTelephone)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.txtZip)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.txtCounty)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button6)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHHEBTAccount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage Household EBT Account"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.nudDay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtCounty As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents txtTelephone As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtLast1 As System.Windows.Forms.TextBox
    Friend WithEvents txtFirst1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMI1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMI2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFirst2 As System.Windows.Forms.TextBox
    Friend WithEvents txtLast2 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtEBTPAN As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents btnCardHistory As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents nudDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnDisplayCard As System.Windows.Forms.Button
    Friend WithEvents btnLoadCard As System.Windows.Forms.Button
    Friend WithEvents btnViewIssuance As System.Windows.Forms.Button
    Friend WithEvents btnTerminateCard As System.Windows.Forms.Button
    Friend WithEvents btnAssignCard As System.Windows.Forms.Button
End Class
