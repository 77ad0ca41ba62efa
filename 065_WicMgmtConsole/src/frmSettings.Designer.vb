<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSettings
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.grpPassword = New System.Windows.Forms.GroupBox
        Me.grpPwdDefault = New System.Windows.Forms.GroupBox
        Me.txtPwdGlobal = New System.Windows.Forms.TextBox
        Me.radGlobal = New System.Windows.Forms.RadioButton
        Me.radUserSpecific = New System.Windows.Forms.RadioButton
        Me.lblPasswords = New System.Windows.Forms.Label
        Me.umePwdCannotReuseLast = New WIC.Windows.Common.UltraMaskedEditControl
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.umePwdExpireAfter = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblPwdExpireAfter = New System.Windows.Forms.Label
        Me.lblPwdCharacters = New System.Windows.Forms.Label
        Me.umePwdMinLength = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblPwdMinLength = New System.Windows.Forms.Label
        Me.grpFormatRequirements = New System.Windows.Forms.GroupBox
        Me.chkDictionaryCheck = New System.Windows.Forms.CheckBox
        Me.chkSpecialCharacters = New System.Windows.Forms.CheckBox
        Me.chkNumbers = New System.Windows.Forms.CheckBox
        Me.chkLowerCase = New System.Windows.Forms.CheckBox
        Me.chkUpperCase = New System.Windows.Forms.CheckBox
        Me.grpLockout = New System.Windows.Forms.GroupBox
        Me.lblLockoutAfterMinutes = New System.Windows.Forms.Label
        Me.umeLockoutAfter = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblLockoutAfter = New System.Windows.Forms.Label
        Me.lblLockoutMinutes = New System.Windows.Forms.Label
        Me.umeLockoutFor = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblLockoutFor = New System.Windows.Forms.Label
        Me.grpUserSession = New System.Windows.Forms.GroupBox
        Me.lblMinutesofInactivity = New System.Windows.Forms.Label
        Me.umeTimeoutAfter = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblUserSessionTimeout = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "901200")
        Me.grpPassword.SuspendLayout()
        Me.grpPwdDefault.SuspendLayout()
        Me.grpFormatRequirements.SuspendLayout()
        Me.grpLockout.SuspendLayout()
        Me.grpUserSession.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPassword
        '
        Me.grpPassword.Controls.Add(Me.grpPwdDefault)
        Me.grpPassword.Controls.Add(Me.lblPasswords)
        Me.grpPassword.Controls.Add(Me.umePwdCannotReuseLast)
        Me.grpPassword.Controls.Add(Me.Label2)
        Me.grpPassword.Controls.Add(Me.Label1)
        Me.grpPassword.Controls.Add(Me.umePwdExpireAfter)
        Me.grpPassword.Controls.Add(Me.lblPwdExpireAfter)
        Me.grpPassword.Controls.Add(Me.lblPwdCharacters)
        Me.grpPassword.Controls.Add(Me.umePwdMinLength)
        Me.grpPassword.Controls.Add(Me.lblPwdMinLength)
        Me.grpPassword.Controls.Add(Me.grpFormatRequirements)
        Me.grpPassword.Location = New System.Drawing.Point(13, 14)
        Me.grpPassword.Name = "grpPassword"
        Me.grpPassword.Size = New System.Drawing.Size(450, 252)
        Me.grpPassword.TabIndex = 0
        Me.grpPassword.TabStop = False
        Me.grpPassword.Text = "Password"
        '
        'grpPwdDefault
        '
        Me.grpPwdDefault.Controls.Add(Me.txtPwdGlobal)
        Me.grpPwdDefault.Controls.Add(Me.radGlobal)
        Me.grpPwdDefault.Controls.Add(Me.radUserSpecific)
        Me.grpPwdDefault.Location = New System.Drawing.Point(6, 158)
        Me.grpPwdDefault.Name = "grpPwdDefault"
        Me.grpPwdDefault.Size = New System.Drawing.Size(438, 86)
        Me.grpPwdDefault.TabIndex = 13
        Me.grpPwdDefault.TabStop = False
        Me.grpPwdDefault.Text = "Default"
        '
        'txtPwdGlobal
        '
        Me.txtPwdGlobal.Location = New System.Drawing.Point(110, 52)
        Me.txtPwdGlobal.MaxLength = 16
        Me.txtPwdGlobal.Name = "txtPwdGlobal"
        Me.txtPwdGlobal.Size = New System.Drawing.Size(209, 20)
        Me.txtPwdGlobal.TabIndex = 2
        Me.txtPwdGlobal.Tag = "PwdGlobal"
        '
        'radGlobal
        '
        Me.radGlobal.AutoSize = True
        Me.radGlobal.Location = New System.Drawing.Point(15, 52)
        Me.radGlobal.Name = "radGlobal"
        Me.radGlobal.Size = New System.Drawing.Size(55, 17)
        Me.radGlobal.TabIndex = 1
        Me.radGlobal.TabStop = True
        Me.radGlobal.Text = "Global"
        Me.radGlobal.UseVisualStyleBackColor = True
        '
        'radUserSpecific
        '
        Me.radUserSpecific.AutoSize = True
        Me.radUserSpecific.Location = New System.Drawing.Point(15, 29)
        Me.radUserSpecific.Name = "radUserSpecific"
        Me.radUserSpecific.Size = New System.Drawing.Size(88, 17)
        Me.radUserSpecific.TabIndex = 0
        Me.radUserSpecific.TabStop = True
        Me.radUserSpecific.Text = "User Specific"
        Me.radUserSpecific.UseVisualStyleBackColor = True
        '
        'lblPasswords
        '
        Me.lblPasswords.AutoSize = True
        Me.lblPasswords.Location = New System.Drawing.Point(183, 99)
        Me.lblPasswords.Name = "lblPasswords"
        Me.lblPasswords.Size = New System.Drawing.Size(58, 13)
        Me.lblPasswords.TabIndex = 8
        Me.lblPasswords.Text = "Passwords"
        '
        'umePwdCannotReuseLast
        '
        Me.umePwdCannotReuseLast.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umePwdCannotReuseLast.InputMask = "9"
        Me.umePwdCannotReuseLast.Location = New System.Drawing.Point(116, 96)
        Me.umePwdCannotReuseLast.Name = "umePwdCannotReuseLast"
        Me.umePwdCannotReuseLast.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umePwdCannotReuseLast.Size = New System.Drawing.Size(61, 20)
        Me.umePwdCannotReuseLast.TabIndex = 7
        Me.umePwdCannotReuseLast.Tag = "CannotReuseLast"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Cannot Reuse Last"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(183, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Days"
        '
        'umePwdExpireAfter
        '
        Me.umePwdExpireAfter.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umePwdExpireAfter.InputMask = "999"
        Me.umePwdExpireAfter.Location = New System.Drawing.Point(116, 63)
        Me.umePwdExpireAfter.Name = "umePwdExpireAfter"
        Me.umePwdExpireAfter.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umePwdExpireAfter.Size = New System.Drawing.Size(61, 20)
        Me.umePwdExpireAfter.TabIndex = 4
        Me.umePwdExpireAfter.Tag = "ExpireAfter"
        '
        'lblPwdExpireAfter
        '
        Me.lblPwdExpireAfter.AutoSize = True
        Me.lblPwdExpireAfter.Location = New System.Drawing.Point(50, 66)
        Me.lblPwdExpireAfter.Name = "lblPwdExpireAfter"
        Me.lblPwdExpireAfter.Size = New System.Drawing.Size(60, 13)
        Me.lblPwdExpireAfter.TabIndex = 3
        Me.lblPwdExpireAfter.Text = "Expire after"
        '
        'lblPwdCharacters
        '
        Me.lblPwdCharacters.AutoSize = True
        Me.lblPwdCharacters.Location = New System.Drawing.Point(183, 33)
        Me.lblPwdCharacters.Name = "lblPwdCharacters"
        Me.lblPwdCharacters.Size = New System.Drawing.Size(58, 13)
        Me.lblPwdCharacters.TabIndex = 2
        Me.lblPwdCharacters.Text = "Characters"
        '
        'umePwdMinLength
        '
        Me.umePwdMinLength.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umePwdMinLength.InputMask = "99"
        Me.umePwdMinLength.Location = New System.Drawing.Point(116, 30)
        Me.umePwdMinLength.Name = "umePwdMinLength"
        Me.umePwdMinLength.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umePwdMinLength.Size = New System.Drawing.Size(61, 20)
        Me.umePwdMinLength.TabIndex = 1
        Me.umePwdMinLength.Tag = "PwdMinLength"
        '
        'lblPwdMinLength
        '
        Me.lblPwdMinLength.AutoSize = True
        Me.lblPwdMinLength.Location = New System.Drawing.Point(25, 34)
        Me.lblPwdMinLength.Name = "lblPwdMinLength"
        Me.lblPwdMinLength.Size = New System.Drawing.Size(84, 13)
        Me.lblPwdMinLength.TabIndex = 0
        Me.lblPwdMinLength.Text = "Minimum Length"
        '
        'grpFormatRequirements
        '
        Me.grpFormatRequirements.Controls.Add(Me.chkDictionaryCheck)
        Me.grpFormatRequirements.Controls.Add(Me.chkSpecialCharacters)
        Me.grpFormatRequirements.Controls.Add(Me.chkNumbers)
        Me.grpFormatRequirements.Controls.Add(Me.chkLowerCase)
        Me.grpFormatRequirements.Controls.Add(Me.chkUpperCase)
        Me.grpFormatRequirements.Location = New System.Drawing.Point(268, 16)
        Me.grpFormatRequirements.Name = "grpFormatRequirements"
        Me.grpFormatRequirements.Size = New System.Drawing.Size(176, 139)
        Me.grpFormatRequirements.TabIndex = 12
        Me.grpFormatRequirements.TabStop = False
        Me.grpFormatRequirements.Text = "Format Requires"
        '
        'chkDictionaryCheck
        '
        Me.chkDictionaryCheck.AutoSize = True
        Me.chkDictionaryCheck.Location = New System.Drawing.Point(7, 115)
        Me.chkDictionaryCheck.Name = "chkDictionaryCheck"
        Me.chkDictionaryCheck.Size = New System.Drawing.Size(144, 17)
        Me.chkDictionaryCheck.TabIndex = 4
        Me.chkDictionaryCheck.Tag = ""
        Me.chkDictionaryCheck.Text = "Check against Dictionary"
        Me.chkDictionaryCheck.UseVisualStyleBackColor = True
        '
        'chkSpecialCharacters
        '
        Me.chkSpecialCharacters.AutoSize = True
        Me.chkSpecialCharacters.Location = New System.Drawing.Point(7, 91)
        Me.chkSpecialCharacters.Name = "chkSpecialCharacters"
        Me.chkSpecialCharacters.Size = New System.Drawing.Size(115, 17)
        Me.chkSpecialCharacters.TabIndex = 3
        Me.chkSpecialCharacters.Text = "Special Characters"
        Me.chkSpecialCharacters.UseVisualStyleBackColor = True
        '
        'chkNumbers
        '
        Me.chkNumbers.AutoSize = True
        Me.chkNumbers.Location = New System.Drawing.Point(7, 67)
        Me.chkNumbers.Name = "chkNumbers"
        Me.chkNumbers.Size = New System.Drawing.Size(68, 17)
        Me.chkNumbers.TabIndex = 2
        Me.chkNumbers.Text = "Numbers"
        Me.chkNumbers.UseVisualStyleBackColor = True
        '
        'chkLowerCase
        '
        Me.chkLowerCase.AutoSize = True
        Me.chkLowerCase.Location = New System.Drawing.Point(7, 43)
        Me.chkLowerCase.Name = "chkLowerCase"
        Me.chkLowerCase.Size = New System.Drawing.Size(82, 17)
        Me.chkLowerCase.TabIndex = 1
        Me.chkLowerCase.Text = "Lower Case"
        Me.chkLowerCase.UseVisualStyleBackColor = True
        '
        'chkUpperCase
        '
        Me.chkUpperCase.AutoSize = True
        Me.chkUpperCase.Location = New System.Drawing.Point(7, 19)
        Me.chkUpperCase.Name = "chkUpperCase"
        Me.chkUpperCase.Size = New System.Drawing.Size(82, 17)
        Me.chkUpperCase.TabIndex = 0
        Me.chkUpperCase.Text = "Upper Case"
        Me.chkUpperCase.UseVisualStyleBackColor = True
        '
        'grpLockout
        '
        Me.grpLockout.Controls.Add(Me.lblLockoutAfterMinutes)
        Me.grpLockout.Controls.Add(Me.umeLockoutAfter)
        Me.grpLockout.Controls.Add(Me.lblLockoutAfter)
        Me.grpLockout.Controls.Add(Me.lblLockoutMinutes)
        Me.grpLockout.Controls.Add(Me.umeLockoutFor)
        Me.grpLockout.Controls.Add(Me.lblLockoutFor)
        Me.grpLockout.Location = New System.Drawing.Point(13, 268)
        Me.grpLockout.Name = "grpLockout"
        Me.grpLockout.Size = New System.Drawing.Size(450, 93)
        Me.grpLockout.TabIndex = 1
        Me.grpLockout.TabStop = False
        Me.grpLockout.Text = "Lockout"
        '
        'lblLockoutAfterMinutes
        '
        Me.lblLockoutAfterMinutes.AutoSize = True
        Me.lblLockoutAfterMinutes.Location = New System.Drawing.Point(179, 66)
        Me.lblLockoutAfterMinutes.Name = "lblLockoutAfterMinutes"
        Me.lblLockoutAfterMinutes.Size = New System.Drawing.Size(144, 13)
        Me.lblLockoutAfterMinutes.TabIndex = 5
        Me.lblLockoutAfterMinutes.Text = "Unsuccessful Login Attempts"
        '
        'umeLockoutAfter
        '
        Me.umeLockoutAfter.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeLockoutAfter.InputMask = "9"
        Me.umeLockoutAfter.Location = New System.Drawing.Point(114, 62)
        Me.umeLockoutAfter.Name = "umeLockoutAfter"
        Me.umeLockoutAfter.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeLockoutAfter.Size = New System.Drawing.Size(59, 20)
        Me.umeLockoutAfter.TabIndex = 4
        Me.umeLockoutAfter.Tag = "LockoutAfter"
        '
        'lblLockoutAfter
        '
        Me.lblLockoutAfter.AutoSize = True
        Me.lblLockoutAfter.Location = New System.Drawing.Point(70, 66)
        Me.lblLockoutAfter.Name = "lblLockoutAfter"
        Me.lblLockoutAfter.Size = New System.Drawing.Size(29, 13)
        Me.lblLockoutAfter.TabIndex = 3
        Me.lblLockoutAfter.Text = "After"
        '
        'lblLockoutMinutes
        '
        Me.lblLockoutMinutes.AutoSize = True
        Me.lblLockoutMinutes.Location = New System.Drawing.Point(179, 30)
        Me.lblLockoutMinutes.Name = "lblLockoutMinutes"
        Me.lblLockoutMinutes.Size = New System.Drawing.Size(44, 13)
        Me.lblLockoutMinutes.TabIndex = 2
        Me.lblLockoutMinutes.Text = "Minutes"
        '
        'umeLockoutFor
        '
        Me.umeLockoutFor.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeLockoutFor.InputMask = "99"
        Me.umeLockoutFor.Location = New System.Drawing.Point(114, 27)
        Me.umeLockoutFor.Name = "umeLockoutFor"
        Me.umeLockoutFor.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeLockoutFor.Size = New System.Drawing.Size(59, 20)
        Me.umeLockoutFor.TabIndex = 1
        Me.umeLockoutFor.Tag = "LockoutFor"
        '
        'lblLockoutFor
        '
        Me.lblLockoutFor.AutoSize = True
        Me.lblLockoutFor.Location = New System.Drawing.Point(77, 30)
        Me.lblLockoutFor.Name = "lblLockoutFor"
        Me.lblLockoutFor.Size = New System.Drawing.Size(22, 13)
        Me.lblLockoutFor.TabIndex = 0
        Me.lblLockoutFor.Text = "For"
        '
        'grpUserSession
        '
        Me.grpUserSession.Controls.Add(Me.lblMinutesofInactivity)
        Me.grpUserSession.Controls.Add(Me.umeTimeoutAfter)
        Me.grpUserSession.Controls.Add(Me.lblUserSessionTimeout)
        Me.grpUserSession.Location = New System.Drawing.Point(13, 363)
        Me.grpUserSession.Name = "grpUserSession"
        Me.grpUserSession.Size = New System.Drawing.Size(450, 75)
        Me.grpUserSession.TabIndex = 2
        Me.grpUserSession.TabStop = False
        Me.grpUserSession.Text = "User Session"
        '
        'lblMinutesofInactivity
        '
        Me.lblMinutesofInactivity.AutoSize = True
        Me.lblMinutesofInactivity.Location = New System.Drawing.Point(179, 30)
        Me.lblMinutesofInactivity.Name = "lblMinutesofInactivity"
        Me.lblMinutesofInactivity.Size = New System.Drawing.Size(101, 13)
        Me.lblMinutesofInactivity.TabIndex = 2
        Me.lblMinutesofInactivity.Text = "Minutes of Inactivity"
        '
        'umeTimeoutAfter
        '
        Me.umeTimeoutAfter.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeTimeoutAfter.InputMask = "999"
        Me.umeTimeoutAfter.Location = New System.Drawing.Point(114, 27)
        Me.umeTimeoutAfter.Name = "umeTimeoutAfter"
        Me.umeTimeoutAfter.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTimeoutAfter.Size = New System.Drawing.Size(59, 20)
        Me.umeTimeoutAfter.TabIndex = 1
        Me.umeTimeoutAfter.Tag = "TimeoutAfter"
        '
        'lblUserSessionTimeout
        '
        Me.lblUserSessionTimeout.AutoSize = True
        Me.lblUserSessionTimeout.Location = New System.Drawing.Point(30, 30)
        Me.lblUserSessionTimeout.Name = "lblUserSessionTimeout"
        Me.lblUserSessionTimeout.Size = New System.Drawing.Size(69, 13)
        Me.lblUserSessionTimeout.TabIndex = 0
        Me.lblUserSessionTimeout.Text = "Timeout after"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(308, 446)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(389, 446)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'frmSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(475, 479)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpUserSession)
        Me.Controls.Add(Me.grpLockout)
        Me.Controls.Add(Me.grpPassword)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.grpPassword.ResumeLayout(False)
        Me.grpPassword.PerformLayout()
        Me.grpPwdDefault.ResumeLayout(False)
        Me.grpPwdDefault.PerformLayout()
        Me.grpFormatRequirements.ResumeLayout(False)
        Me.grpFormatRequirements.PerformLayout()
        Me.grpLockout.ResumeLayout(False)
        Me.grpLockout.PerformLayout()
        Me.grpUserSession.ResumeLayout(False)
        Me.grpUserSession.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpPassword As System.Windows.Forms.GroupBox
    Friend WithEvents grpFormatRequirements As System.Windows.Forms.GroupBox
    Friend WithEvents lblPwdMinLength As System.Windows.Forms.Label
    Friend WithEvents umePwdMinLength As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblPwdCharacters As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents umePwdExpireAfter As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblPwdExpireAfter As System.Windows.Forms.Label
    Friend WithEvents umePwdCannotReuseLast As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPasswords As System.Windows.Forms.Label
    Friend WithEvents chkUpperCase As System.Windows.Forms.CheckBox
    Friend WithEvents chkLowerCase As System.Windows.Forms.CheckBox
    Friend WithEvents chkNumbers As System.Windows.Forms.CheckBox
    Friend WithEvents chkSpecialCharacters As System.Windows.Forms.CheckBox
    Friend WithEvents grpPwdDefault As System.Windows.Forms.GroupBox
    Friend WithEvents radGlobal As System.Windows.Forms.RadioButton
    Friend WithEvents radUserSpecific As System.Windows.Forms.RadioButton
    Friend WithEvents grpLockout As System.Windows.Forms.GroupBox
    Friend WithEvents lblLockoutAfterMinutes As System.Windows.Forms.Label
    Friend WithEvents umeLockoutAfter As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblLockoutAfter As System.Windows.Forms.Label
    Friend WithEvents lblLockoutMinutes As System.Windows.Forms.Label
    Friend WithEvents umeLockoutFor As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblLockoutFor As System.Windows.Forms.Label
    Friend WithEvents grpUserSession As System.Windows.Forms.GroupBox
    Friend WithEvents lblMinutesofInactivity As System.Windows.Forms.Label
    Friend WithEvents umeTimeoutAfter As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblUserSessionTimeout As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtPwdGlobal As System.Windows.Forms.TextBox
    Friend WithEvents chkDictionaryCheck As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
