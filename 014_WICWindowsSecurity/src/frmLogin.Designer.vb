Partial Class frmLogin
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

    Friend WithEvents lblPassword As WIC.Windows.Common.LabelControl
    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    Friend WithEvents lblUserId As WIC.Windows.Common.LabelControl
    Friend WithEvents txtPassword As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblAttemptsTotalSuffix As System.Windows.Forms.Label
    Friend WithEvents lblAttemptsTotalPrefix As System.Windows.Forms.Label
    Friend WithEvents lblAttemptsCount As System.Windows.Forms.Label
    Friend WithEvents lblAttemptsTotal As System.Windows.Forms.Label
    Friend WithEvents txtUserId As WIC.Windows.Common.MaskableTextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblUserId = New WIC.Windows.Common.LabelControl
        Me.lblPassword = New WIC.Windows.Common.LabelControl
        Me.btnOK = New WIC.Windows.Common.ButtonControl
        Me.btnCancel = New WIC.Windows.Common.ButtonControl
        Me.txtPassword = New WIC.Windows.Common.MaskableTextBox
        Me.txtUserId = New WIC.Windows.Common.MaskableTextBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblAttemptsTotalSuffix = New System.Windows.Forms.Label
        Me.lblAttemptsTotalPrefix = New System.Windows.Forms.Label
        Me.lblAttemptsCount = New System.Windows.Forms.Label
        Me.lblAttemptsTotal = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblUserId
        '
        Me.lblUserId.Location = New System.Drawing.Point(6, 28)
        Me.lblUserId.Name = "lblUserId"
        Me.lblUserId.Size = New System.Drawing.Size(64, 20)
        Me.lblUserId.TabIndex = 0
        Me.lblUserId.Text = "User ID"
        Me.lblUserId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPassword
        '
        Me.lblPassword.Location = New System.Drawing.Point(6, 56)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(64, 20)
        Me.lblPassword.TabIndex = 2
        Me.lblPassword.Text = "Password"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(79, 87)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(71, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(167, 87)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(71, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPassword.Location = New System.Drawing.Point(75, 56)
        Me.txtPassword.MaxLength = 16
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Pattern = Nothing
        Me.txtPassword.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPassword.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtPassword.Size = New System.Drawing.Size(163, 20)
        Me.txtPassword.TabIndex = 1
        Me.txtPassword.Tag = "Password"
        Me.txtPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtUserId
        '
        Me.txtUserId.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUserId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserId.Location = New System.Drawing.Point(75, 28)
        Me.txtUserId.MaxLength = 20
        Me.txtUserId.Name = "txtUserId"
        Me.txtUserId.Pattern = Nothing
        Me.txtUserId.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtUserId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserId.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtUserId.Size = New System.Drawing.Size(163, 20)
        Me.txtUserId.TabIndex = 0
        Me.txtUserId.Tag = "UserName"
        Me.txtUserId.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblAttemptsTotalSuffix
        '
        Me.lblAttemptsTotalSuffix.AutoSize = True
        Me.lblAttemptsTotalSuffix.Location = New System.Drawing.Point(196, 8)
        Me.lblAttemptsTotalSuffix.Name = "lblAttemptsTotalSuffix"
        Me.lblAttemptsTotalSuffix.Size = New System.Drawing.Size(44, 13)
        Me.lblAttemptsTotalSuffix.TabIndex = 6
        Me.lblAttemptsTotalSuffix.Text = "Allowed"
        Me.lblAttemptsTotalSuffix.Visible = False
        '
        'lblAttemptsTotalPrefix
        '
        Me.lblAttemptsTotalPrefix.AutoSize = True
        Me.lblAttemptsTotalPrefix.Location = New System.Drawing.Point(84, 8)
        Me.lblAttemptsTotalPrefix.Name = "lblAttemptsTotalPrefix"
        Me.lblAttemptsTotalPrefix.Size = New System.Drawing.Size(97, 13)
        Me.lblAttemptsTotalPrefix.TabIndex = 7
        Me.lblAttemptsTotalPrefix.Text = "Failed Attempt(s) of"
        Me.lblAttemptsTotalPrefix.Visible = False
        '
        'lblAttemptsCount
        '
        Me.lblAttemptsCount.AutoSize = True
        Me.lblAttemptsCount.ForeColor = System.Drawing.Color.Blue
        Me.lblAttemptsCount.Location = New System.Drawing.Point(73, 8)
        Me.lblAttemptsCount.Name = "lblAttemptsCount"
        Me.lblAttemptsCount.Size = New System.Drawing.Size(14, 13)
        Me.lblAttemptsCount.TabIndex = 8
        Me.lblAttemptsCount.Text = "#"
        Me.lblAttemptsCount.Visible = False
        '
        'lblAttemptsTotal
        '
        Me.lblAttemptsTotal.AutoSize = True
        Me.lblAttemptsTotal.ForeColor = System.Drawing.Color.Blue
        Me.lblAttemptsTotal.Location = New System.Drawing.Point(184, 8)
        Me.lblAttemptsTotal.Name = "lblAttemptsTotal"
        Me.lblAttemptsTotal.Size = New System.Drawing.Size(14, 13)
        Me.lblAttemptsTotal.TabIndex = 9
        Me.lblAttemptsTotal.Text = "#"
        Me.lblAttemptsTotal.Visible = False
        '
        'frmLogin
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(256, 121)
        Me.Controls.Add(Me.lblAttemptsTotalPrefix)
        Me.Controls.Add(Me.lblAttemptsTotalSuffix)
        Me.Controls.Add(Me.txtUserId)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.lblUserId)
        Me.Controls.Add(Me.lblAttemptsTotal)
        Me.Controls.Add(Me.lblAttemptsCount)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
