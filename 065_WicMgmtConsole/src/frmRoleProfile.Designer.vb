Partial Class frmRoleProfile
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    Friend WithEvents dgPermissions As WIC.Windows.Common.DataGrid
    Friend WithEvents btnReset As WIC.Windows.Common.ButtonControl
    Friend WithEvents grpPermissions As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents lblRoleName As WIC.Windows.Common.LabelControl
    Friend WithEvents lblDescription As WIC.Windows.Common.LabelControl
    Friend WithEvents txtRoleName As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents txtDescription As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents lblMessage As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnOK = New WIC.Windows.Common.ButtonControl
        Me.btnCancel = New WIC.Windows.Common.ButtonControl
        Me.dgPermissions = New WIC.Windows.Common.DataGrid
        Me.btnReset = New WIC.Windows.Common.ButtonControl
        Me.grpPermissions = New WIC.Windows.Common.GroupBoxControl
        Me.lblRoleName = New WIC.Windows.Common.LabelControl
        Me.lblDescription = New WIC.Windows.Common.LabelControl
        Me.txtRoleName = New WIC.Windows.Common.MaskableTextBox
        Me.txtDescription = New WIC.Windows.Common.MaskableTextBox
        Me.lblMessage = New WIC.Windows.Common.ValueLabelControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.dgPermissions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPermissions.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(429, 340)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(513, 340)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'dgPermissions
        '
        Me.dgPermissions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgPermissions.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgPermissions.CaptionVisible = False
        Me.dgPermissions.DataMember = ""
        Me.dgPermissions.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgPermissions.Location = New System.Drawing.Point(9, 20)
        Me.dgPermissions.Mode = WIC.Windows.Common.SelectionMode.Edit
        Me.dgPermissions.Name = "dgPermissions"
        Me.dgPermissions.RowHeadersVisible = False
        Me.dgPermissions.RowHeaderWidth = 0
        Me.dgPermissions.Size = New System.Drawing.Size(560, 188)
        Me.dgPermissions.TabIndex = 0
        '
        'btnReset
        '
        Me.btnReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReset.Location = New System.Drawing.Point(494, 214)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(75, 22)
        Me.btnReset.TabIndex = 1
        Me.btnReset.Text = "Reset"
        '
        'grpPermissions
        '
        Me.grpPermissions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpPermissions.Controls.Add(Me.dgPermissions)
        Me.grpPermissions.Controls.Add(Me.btnReset)
        Me.grpPermissions.Location = New System.Drawing.Point(8, 82)
        Me.grpPermissions.Name = "grpPermissions"
        Me.grpPermissions.Size = New System.Drawing.Size(580, 245)
        Me.grpPermissions.TabIndex = 2
        Me.grpPermissions.TabStop = False
        Me.grpPermissions.Text = "Permission(s)"
        '
        'lblRoleName
        '
        Me.lblRoleName.Location = New System.Drawing.Point(8, 32)
        Me.lblRoleName.Name = "lblRoleName"
        Me.lblRoleName.Size = New System.Drawing.Size(68, 20)
        Me.lblRoleName.TabIndex = 0
        Me.lblRoleName.Text = "Role Name"
        Me.lblRoleName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(5, 56)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(71, 20)
        Me.lblDescription.TabIndex = 0
        Me.lblDescription.Text = "Description"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRoleName
        '
        Me.txtRoleName.BackColor = System.Drawing.SystemColors.Window
        Me.txtRoleName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRoleName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRoleName.Location = New System.Drawing.Point(80, 32)
        Me.txtRoleName.MaxLength = 50
        Me.txtRoleName.Name = "txtRoleName"
        Me.txtRoleName.Pattern = Nothing
        Me.txtRoleName.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtRoleName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRoleName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtRoleName.Size = New System.Drawing.Size(240, 20)
        Me.txtRoleName.TabIndex = 0
        Me.txtRoleName.Tag = "RoleName"
        Me.txtRoleName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(80, 56)
        Me.txtDescription.MaxLength = 135
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Pattern = Nothing
        Me.txtDescription.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtDescription.Size = New System.Drawing.Size(497, 20)
        Me.txtDescription.TabIndex = 1
        Me.txtDescription.Tag = "Description"
        Me.txtDescription.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(12, 7)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(463, 18)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "To specify the permission for the role, select the access level for the desired fe" & _
            "ature."
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmRoleProfile
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(600, 378)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.txtRoleName)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblRoleName)
        Me.Controls.Add(Me.grpPermissions)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblDescription)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "WICMgmt\Role_Profile_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRoleProfile"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.dgPermissions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPermissions.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
