<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHouseholdFind
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents rdoAddress As System.Windows.Forms.RadioButton
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents umeHouseholdId As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents rdoHouseholdId As System.Windows.Forms.RadioButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHouseholdFind))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.rdoHouseholdId = New System.Windows.Forms.RadioButton()
        Me.rdoAddress = New System.Windows.Forms.RadioButton()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.umeHouseholdId = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(192, 80)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(288, 80)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'rdoHouseholdId
        '
        Me.rdoHouseholdId.Checked = True
        Me.rdoHouseholdId.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoHouseholdId.Location = New System.Drawing.Point(24, 16)
        Me.rdoHouseholdId.Name = "rdoHouseholdId"
        Me.rdoHouseholdId.Size = New System.Drawing.Size(104, 24)
        Me.rdoHouseholdId.TabIndex = 0
        Me.rdoHouseholdId.TabStop = True
        Me.rdoHouseholdId.Text = "Household ID"
        Me.rdoHouseholdId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdoAddress
        '
        Me.rdoAddress.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoAddress.Location = New System.Drawing.Point(24, 48)
        Me.rdoAddress.Name = "rdoAddress"
        Me.rdoAddress.Size = New System.Drawing.Size(104, 24)
        Me.rdoAddress.TabIndex = 2
        Me.rdoAddress.Text = "Address"
        Me.rdoAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddress
        '
        Me.txtAddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddress.Enabled = False
        Me.txtAddress.Location = New System.Drawing.Point(136, 48)
        Me.txtAddress.MaxLength = 50
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(232, 20)
        Me.txtAddress.TabIndex = 3
        Me.txtAddress.Tag = "Address"
        '
        'umeHouseholdId
        '
        Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeHouseholdId.Appearance = Appearance1
        Me.umeHouseholdId.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.umeHouseholdId.InputMask = ">aaaaaaaa"
        Me.umeHouseholdId.Location = New System.Drawing.Point(136, 16)
        Me.umeHouseholdId.Name = "umeHouseholdId"
        Me.umeHouseholdId.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeHouseholdId.Size = New System.Drawing.Size(100, 20)
        Me.umeHouseholdId.TabIndex = 1
        Me.umeHouseholdId.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeHouseholdId.Tag = "HouseholdId"
        '
        'frmHouseholdFind
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(376, 117)
        Me.Controls.Add(Me.umeHouseholdId)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.rdoHouseholdId)
        Me.Controls.Add(Me.rdoAddress)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\Find_Existing_Household_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHouseholdFind"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = FormTitle
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
