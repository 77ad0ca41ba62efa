Partial Class frmSetPassword
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    
#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents txtCurrentPassword As WIC.Windows.Common.TextBoxControl
    Friend WithEvents lblCurrentPassword As WIC.Windows.Common.LabelControl
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Friend WithEvents txtConfirmNewPassword As Wic.Windows.Common.MaskableTextBox
    Friend WithEvents txtNewPassword As Wic.Windows.Common.MaskableTextBox
    Friend WithEvents lblConfirmNewPassword As WIC.Windows.Common.LabelControl
    Friend WithEvents lblNewPassword As WIC.Windows.Common.LabelControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtCurrentPassword = New WIC.Windows.Common.TextBoxControl
        Me.lblCurrentPassword = New WIC.Windows.Common.LabelControl
        Me.btnCancel = New WIC.Windows.Common.ButtonControl
        Me.btnOK = New WIC.Windows.Common.ButtonControl
        Me.txtConfirmNewPassword = New Wic.Windows.Common.MaskableTextBox
        Me.txtNewPassword = New Wic.Windows.Common.MaskableTextBox
        Me.lblConfirmNewPassword = New WIC.Windows.Common.LabelControl
        Me.lblNewPassword = New WIC.Windows.Common.LabelControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'txtCurrentPassword
        '
        Me.txtCurrentPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtCurrentPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCurrentPassword.Location = New System.Drawing.Point(136, 12)
        Me.txtCurrentPassword.MaxLength = 15
        Me.txtCurrentPassword.Name = "txtCurrentPassword"
        Me.txtCurrentPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtCurrentPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCurrentPassword.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtCurrentPassword.Size = New System.Drawing.Size(100, 20)
        Me.txtCurrentPassword.TabIndex = 1
        Me.txtCurrentPassword.Tag = "CurrentPassword"
        Me.txtCurrentPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblCurrentPassword
        '
        Me.lblCurrentPassword.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblCurrentPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCurrentPassword.Location = New System.Drawing.Point(8, 12)
        Me.lblCurrentPassword.Name = "lblCurrentPassword"
        Me.lblCurrentPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCurrentPassword.Size = New System.Drawing.Size(124, 20)
        Me.lblCurrentPassword.TabIndex = 0
        Me.lblCurrentPassword.Text = "Current Password"
        Me.lblCurrentPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnCancel.Image = Nothing
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(161, 96)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnOK.Image = Nothing
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.Location = New System.Drawing.Point(79, 96)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtConfirmNewPassword
        '
        Me.txtConfirmNewPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtConfirmNewPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtConfirmNewPassword.Location = New System.Drawing.Point(136, 59)
        Me.txtConfirmNewPassword.MaxLength = 15
        Me.txtConfirmNewPassword.Name = "txtConfirmNewPassword"
        Me.txtConfirmNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmNewPassword.Pattern = Nothing
        Me.txtConfirmNewPassword.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtConfirmNewPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtConfirmNewPassword.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtConfirmNewPassword.Size = New System.Drawing.Size(100, 20)
        Me.txtConfirmNewPassword.TabIndex = 3
        Me.txtConfirmNewPassword.Tag = "ConfirmNewPassword"
        Me.txtConfirmNewPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtNewPassword
        '
        Me.txtNewPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewPassword.Location = New System.Drawing.Point(136, 35)
        Me.txtNewPassword.MaxLength = 15
        Me.txtNewPassword.Name = "txtNewPassword"
        Me.txtNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPassword.Pattern = Nothing
        Me.txtNewPassword.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtNewPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewPassword.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtNewPassword.Size = New System.Drawing.Size(100, 20)
        Me.txtNewPassword.TabIndex = 2
        Me.txtNewPassword.Tag = "NewPassword"
        Me.txtNewPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblConfirmNewPassword
        '
        Me.lblConfirmNewPassword.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblConfirmNewPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblConfirmNewPassword.Location = New System.Drawing.Point(8, 59)
        Me.lblConfirmNewPassword.Name = "lblConfirmNewPassword"
        Me.lblConfirmNewPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblConfirmNewPassword.Size = New System.Drawing.Size(124, 20)
        Me.lblConfirmNewPassword.TabIndex = 4
        Me.lblConfirmNewPassword.Text = "Confirm New Password"
        Me.lblConfirmNewPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNewPassword
        '
        Me.lblNewPassword.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblNewPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblNewPassword.Location = New System.Drawing.Point(8, 35)
        Me.lblNewPassword.Name = "lblNewPassword"
        Me.lblNewPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNewPassword.Size = New System.Drawing.Size(124, 20)
        Me.lblNewPassword.TabIndex = 2
        Me.lblNewPassword.Text = "New Password"
        Me.lblNewPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmSetPassword
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(244, 126)
        Me.Controls.Add(Me.txtCurrentPassword)
        Me.Controls.Add(Me.txtConfirmNewPassword)
        Me.Controls.Add(Me.txtNewPassword)
        Me.Controls.Add(Me.lblCurrentPassword)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblConfirmNewPassword)
        Me.Controls.Add(Me.lblNewPassword)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Set_Password_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetPassword"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Password"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
