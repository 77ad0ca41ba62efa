<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeHouseholdID
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblCityVal As System.Windows.Forms.Label
    Friend WithEvents lblAddressVal As System.Windows.Forms.Label
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents btnCreate As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblTelephone1Text As System.Windows.Forms.Label
    Friend WithEvents lblCityText As System.Windows.Forms.Label
    Friend WithEvents lblAddressText As System.Windows.Forms.Label
    Friend WithEvents lblHouseholdIDText As System.Windows.Forms.Label
    Friend WithEvents grpCurrentHouseholdInfo As WIC.Windows.Common.GroupBox
    Friend WithEvents lblTelephone1Val As System.Windows.Forms.Label
    Friend WithEvents lblHouseholdIdVal As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmChangeHouseholdID))
        Me.grpCurrentHouseholdInfo = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lblTelephone1Val = New System.Windows.Forms.Label
        Me.lblCityVal = New System.Windows.Forms.Label
        Me.lblAddressVal = New System.Windows.Forms.Label
        Me.lblHouseholdIdVal = New System.Windows.Forms.Label
        Me.lblTelephone1Text = New System.Windows.Forms.Label
        Me.lblCityText = New System.Windows.Forms.Label
        Me.lblAddressText = New System.Windows.Forms.Label
        Me.lblHouseholdIDText = New System.Windows.Forms.Label
        Me.btnFind = New System.Windows.Forms.Button
        Me.btnCreate = New System.Windows.Forms.Button
        Me.btnView = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpCurrentHouseholdInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpCurrentHouseholdInfo
        '
        Me.grpCurrentHouseholdInfo.Controls.Add(Me.lblTelephone1Val)
        Me.grpCurrentHouseholdInfo.Controls.Add(Me.lblCityVal)
        Me.grpCurrentHouseholdInfo.Controls.Add(Me.lblAddressVal)
        Me.grpCurrentHouseholdInfo.Controls.Add(Me.lblHouseholdIdVal)
        Me.grpCurrentHouseholdInfo.Controls.Add(Me.lblTelephone1Text)
        Me.grpCurrentHouseholdInfo.Controls.Add(Me.lblCityText)
        Me.grpCurrentHouseholdInfo.Controls.Add(Me.lblAddressText)
        Me.grpCurrentHouseholdInfo.Controls.Add(Me.lblHouseholdIDText)
        Me.grpCurrentHouseholdInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCurrentHouseholdInfo.Location = New System.Drawing.Point(8, 8)
        Me.grpCurrentHouseholdInfo.Name = "grpCurrentHouseholdInfo"
        Me.grpCurrentHouseholdInfo.Size = New System.Drawing.Size(384, 152)
        Me.grpCurrentHouseholdInfo.TabIndex = 0
        Me.grpCurrentHouseholdInfo.TabStop = False
        Me.grpCurrentHouseholdInfo.Text = "Current Household Information"
        '
        'lblTelephone1Val
        '
        Me.lblTelephone1Val.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTelephone1Val.Location = New System.Drawing.Point(128, 125)
        Me.lblTelephone1Val.Name = "lblTelephone1Val"
        Me.lblTelephone1Val.Size = New System.Drawing.Size(248, 16)
        Me.lblTelephone1Val.TabIndex = 7
        Me.lblTelephone1Val.Text = "555-555-5432"
        '
        'lblCityVal
        '
        Me.lblCityVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCityVal.Location = New System.Drawing.Point(128, 101)
        Me.lblCityVal.Name = "lblCityVal"
        Me.lblCityVal.Size = New System.Drawing.Size(248, 16)
        Me.lblCityVal.TabIndex = 5
        Me.lblCityVal.Text = "INDIANAPOLIS"
        '
        'lblAddressVal
        '
        Me.lblAddressVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAddressVal.Location = New System.Drawing.Point(128, 47)
        Me.lblAddressVal.Name = "lblAddressVal"
        Me.lblAddressVal.Size = New System.Drawing.Size(248, 49)
        Me.lblAddressVal.TabIndex = 3
        Me.lblAddressVal.Text = "12345 FIFTH STREET"
        '
        'lblHouseholdIdVal
        '
        Me.lblHouseholdIdVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHouseholdIdVal.Location = New System.Drawing.Point(128, 24)
        Me.lblHouseholdIdVal.Name = "lblHouseholdIdVal"
        Me.lblHouseholdIdVal.Size = New System.Drawing.Size(248, 16)
        Me.lblHouseholdIdVal.TabIndex = 1
        Me.lblHouseholdIdVal.Text = "0A058083"
        '
        'lblTelephone1Text
        '
        Me.lblTelephone1Text.Location = New System.Drawing.Point(16, 125)
        Me.lblTelephone1Text.Name = "lblTelephone1Text"
        Me.lblTelephone1Text.Size = New System.Drawing.Size(100, 16)
        Me.lblTelephone1Text.TabIndex = 6
        Me.lblTelephone1Text.Text = "Telephone 1"
        '
        'lblCityText
        '
        Me.lblCityText.Location = New System.Drawing.Point(16, 101)
        Me.lblCityText.Name = "lblCityText"
        Me.lblCityText.Size = New System.Drawing.Size(100, 16)
        Me.lblCityText.TabIndex = 4
        Me.lblCityText.Text = "City"
        '
        'lblAddressText
        '
        Me.lblAddressText.Location = New System.Drawing.Point(16, 47)
        Me.lblAddressText.Name = "lblAddressText"
        Me.lblAddressText.Size = New System.Drawing.Size(100, 16)
        Me.lblAddressText.TabIndex = 2
        Me.lblAddressText.Text = "Address"
        '
        'lblHouseholdIDText
        '
        Me.lblHouseholdIDText.Location = New System.Drawing.Point(16, 24)
        Me.lblHouseholdIDText.Name = "lblHouseholdIDText"
        Me.lblHouseholdIDText.Size = New System.Drawing.Size(100, 16)
        Me.lblHouseholdIDText.TabIndex = 0
        Me.lblHouseholdIDText.Text = "Household ID"
        '
        'btnFind
        '
        Me.btnFind.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFind.Location = New System.Drawing.Point(416, 16)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(152, 23)
        Me.btnFind.TabIndex = 1
        Me.btnFind.Text = "Find &Existing Household"
        '
        'btnCreate
        '
        Me.btnCreate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCreate.Location = New System.Drawing.Point(416, 56)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(152, 23)
        Me.btnCreate.TabIndex = 2
        Me.btnCreate.Text = "Create &New Household"
        '
        'btnView
        '
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnView.Location = New System.Drawing.Point(416, 96)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(152, 23)
        Me.btnView.TabIndex = 3
        Me.btnView.Text = "&View ID Change History"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(416, 136)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(152, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'frmChangeHouseholdID
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(584, 173)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.btnCreate)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.grpCurrentHouseholdInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\Change_Household_ID_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangeHouseholdID"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = FormTitle
        Me.grpCurrentHouseholdInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
