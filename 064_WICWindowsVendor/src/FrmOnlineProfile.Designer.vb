<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOnlineProfile
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents umeTelephoneNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents lblSecurityAnswer3 As System.Windows.Forms.Label
    Friend WithEvents lblSecurityAnswer2 As System.Windows.Forms.Label
    Friend WithEvents lblSecurityAnswer1 As System.Windows.Forms.Label
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblUserName = New System.Windows.Forms.Label
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.txtConfirmPassword = New System.Windows.Forms.TextBox
        Me.lblConfirmPassword = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.llblPasswordHelp = New System.Windows.Forms.LinkLabel
        Me.cboSecurityQues1 = New System.Windows.Forms.ComboBox
        Me.txtSecurityAnswer1 = New System.Windows.Forms.TextBox
        Me.lblSecurityQuestion1 = New System.Windows.Forms.Label
        Me.lblSecurityQuestion2 = New System.Windows.Forms.Label
        Me.txtSecurityAnswer2 = New System.Windows.Forms.TextBox
        Me.cboSecurityQues2 = New System.Windows.Forms.ComboBox
        Me.lblSecurityQuestion3 = New System.Windows.Forms.Label
        Me.txtSecurityAnswer3 = New System.Windows.Forms.TextBox
        Me.cboSecurityQues3 = New System.Windows.Forms.ComboBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.grpUserNamePassword = New System.Windows.Forms.GroupBox
        Me.lblDays = New System.Windows.Forms.Label
        Me.btnExtendExpDt = New System.Windows.Forms.Button
        Me.lblExpirationDt = New System.Windows.Forms.Label
        Me.lblLastLoginAttemptDt = New System.Windows.Forms.Label
        Me.lblLastLoginAttempt = New System.Windows.Forms.Label
        Me.chkLocked = New System.Windows.Forms.CheckBox
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.txtExtendDays = New System.Windows.Forms.TextBox
        Me.lblExpirationDate = New System.Windows.Forms.Label
        Me.grpSecurityQuestions = New System.Windows.Forms.GroupBox
        Me.lblSecurityAnswer3 = New System.Windows.Forms.Label
        Me.lblSecurityAnswer2 = New System.Windows.Forms.Label
        Me.lblSecurityAnswer1 = New System.Windows.Forms.Label
        Me.grbNewVendor = New System.Windows.Forms.GroupBox
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.lblLastName = New System.Windows.Forms.Label
        Me.umeTelephoneNumber = New WIC.Windows.Common.UltraMaskedEditControl
        Me.txtEmail = New WIC.Windows.Common.MaskableTextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.lblTelephone = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblContactPerson = New System.Windows.Forms.Label
        Me.txtVendorName = New System.Windows.Forms.TextBox
        Me.lblVendorName = New System.Windows.Forms.Label
        Me.grbCurrentVendor = New System.Windows.Forms.GroupBox
        Me.lblCurrentStampNumber = New System.Windows.Forms.Label
        Me.lblCurrentVendorID = New System.Windows.Forms.Label
        Me.lblCurrentVendorName = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpUserNamePassword.SuspendLayout()
        Me.grpSecurityQuestions.SuspendLayout()
        Me.grbNewVendor.SuspendLayout()
        Me.grbCurrentVendor.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Location = New System.Drawing.Point(63, 31)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(55, 13)
        Me.lblUserName.TabIndex = 0
        Me.lblUserName.Text = "Username"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(127, 27)
        Me.txtUserName.MaxLength = 15
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(127, 20)
        Me.txtUserName.TabIndex = 0
        Me.txtUserName.Tag = "UserName"
        '
        'txtConfirmPassword
        '
        Me.txtConfirmPassword.Location = New System.Drawing.Point(127, 81)
        Me.txtConfirmPassword.MaxLength = 24
        Me.txtConfirmPassword.Name = "txtConfirmPassword"
        Me.txtConfirmPassword.Size = New System.Drawing.Size(127, 20)
        Me.txtConfirmPassword.TabIndex = 2
        Me.txtConfirmPassword.Tag = "ConfirmPassword"
        '
        'lblConfirmPassword
        '
        Me.lblConfirmPassword.AutoSize = True
        Me.lblConfirmPassword.Location = New System.Drawing.Point(27, 85)
        Me.lblConfirmPassword.Name = "lblConfirmPassword"
        Me.lblConfirmPassword.Size = New System.Drawing.Size(91, 13)
        Me.lblConfirmPassword.TabIndex = 2
        Me.lblConfirmPassword.Text = "Confirm Password"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(127, 54)
        Me.txtPassword.MaxLength = 24
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(127, 20)
        Me.txtPassword.TabIndex = 1
        Me.txtPassword.Tag = "Password"
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(65, 58)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(53, 13)
        Me.lblPassword.TabIndex = 4
        Me.lblPassword.Text = "Password"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(262, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "8 Character Minimum"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(262, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "8 Character Minimum"
        '
        'llblPasswordHelp
        '
        Me.llblPasswordHelp.AutoSize = True
        Me.llblPasswordHelp.Location = New System.Drawing.Point(373, 58)
        Me.llblPasswordHelp.Name = "llblPasswordHelp"
        Me.llblPasswordHelp.Size = New System.Drawing.Size(29, 13)
        Me.llblPasswordHelp.TabIndex = 3
        Me.llblPasswordHelp.TabStop = True
        Me.llblPasswordHelp.Text = "Help"
        '
        'cboSecurityQues1
        '
        Me.cboSecurityQues1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSecurityQues1.FormattingEnabled = True
        Me.cboSecurityQues1.Location = New System.Drawing.Point(127, 19)
        Me.cboSecurityQues1.Name = "cboSecurityQues1"
        Me.cboSecurityQues1.Size = New System.Drawing.Size(290, 21)
        Me.cboSecurityQues1.TabIndex = 0
        Me.cboSecurityQues1.Tag = "SecurityQuestion1"
        '
        'txtSecurityAnswer1
        '
        Me.txtSecurityAnswer1.Location = New System.Drawing.Point(127, 45)
        Me.txtSecurityAnswer1.MaxLength = 25
        Me.txtSecurityAnswer1.Name = "txtSecurityAnswer1"
        Me.txtSecurityAnswer1.Size = New System.Drawing.Size(127, 20)
        Me.txtSecurityAnswer1.TabIndex = 1
        Me.txtSecurityAnswer1.Tag = "SecurityAnswer1"
        '
        'lblSecurityQuestion1
        '
        Me.lblSecurityQuestion1.AutoSize = True
        Me.lblSecurityQuestion1.Location = New System.Drawing.Point(12, 22)
        Me.lblSecurityQuestion1.Name = "lblSecurityQuestion1"
        Me.lblSecurityQuestion1.Size = New System.Drawing.Size(106, 13)
        Me.lblSecurityQuestion1.TabIndex = 11
        Me.lblSecurityQuestion1.Text = "Security Question #1"
        '
        'lblSecurityQuestion2
        '
        Me.lblSecurityQuestion2.AutoSize = True
        Me.lblSecurityQuestion2.Location = New System.Drawing.Point(12, 86)
        Me.lblSecurityQuestion2.Name = "lblSecurityQuestion2"
        Me.lblSecurityQuestion2.Size = New System.Drawing.Size(106, 13)
        Me.lblSecurityQuestion2.TabIndex = 14
        Me.lblSecurityQuestion2.Text = "Security Question #2"
        '
        'txtSecurityAnswer2
        '
        Me.txtSecurityAnswer2.Location = New System.Drawing.Point(127, 109)
        Me.txtSecurityAnswer2.MaxLength = 25
        Me.txtSecurityAnswer2.Name = "txtSecurityAnswer2"
        Me.txtSecurityAnswer2.Size = New System.Drawing.Size(127, 20)
        Me.txtSecurityAnswer2.TabIndex = 3
        Me.txtSecurityAnswer2.Tag = "SecurityAnswer2"
        '
        'cboSecurityQues2
        '
        Me.cboSecurityQues2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSecurityQues2.FormattingEnabled = True
        Me.cboSecurityQues2.Location = New System.Drawing.Point(127, 83)
        Me.cboSecurityQues2.Name = "cboSecurityQues2"
        Me.cboSecurityQues2.Size = New System.Drawing.Size(290, 21)
        Me.cboSecurityQues2.TabIndex = 2
        Me.cboSecurityQues2.Tag = "SecurityQuestion2"
        '
        'lblSecurityQuestion3
        '
        Me.lblSecurityQuestion3.AutoSize = True
        Me.lblSecurityQuestion3.Location = New System.Drawing.Point(12, 153)
        Me.lblSecurityQuestion3.Name = "lblSecurityQuestion3"
        Me.lblSecurityQuestion3.Size = New System.Drawing.Size(106, 13)
        Me.lblSecurityQuestion3.TabIndex = 17
        Me.lblSecurityQuestion3.Text = "Security Question #3"
        '
        'txtSecurityAnswer3
        '
        Me.txtSecurityAnswer3.Location = New System.Drawing.Point(129, 176)
        Me.txtSecurityAnswer3.MaxLength = 25
        Me.txtSecurityAnswer3.Name = "txtSecurityAnswer3"
        Me.txtSecurityAnswer3.Size = New System.Drawing.Size(127, 20)
        Me.txtSecurityAnswer3.TabIndex = 5
        Me.txtSecurityAnswer3.Tag = "SecurityAnswer3"
        '
        'cboSecurityQues3
        '
        Me.cboSecurityQues3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSecurityQues3.FormattingEnabled = True
        Me.cboSecurityQues3.Location = New System.Drawing.Point(129, 150)
        Me.cboSecurityQues3.Name = "cboSecurityQues3"
        Me.cboSecurityQues3.Size = New System.Drawing.Size(290, 21)
        Me.cboSecurityQues3.TabIndex = 4
        Me.cboSecurityQues3.Tag = "SecurityQuestion3"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(359, 605)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(268, 605)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'grpUserNamePassword
        '
        Me.grpUserNamePassword.Controls.Add(Me.lblDays)
        Me.grpUserNamePassword.Controls.Add(Me.btnExtendExpDt)
        Me.grpUserNamePassword.Controls.Add(Me.lblExpirationDt)
        Me.grpUserNamePassword.Controls.Add(Me.lblLastLoginAttemptDt)
        Me.grpUserNamePassword.Controls.Add(Me.lblLastLoginAttempt)
        Me.grpUserNamePassword.Controls.Add(Me.chkLocked)
        Me.grpUserNamePassword.Controls.Add(Me.chkActive)
        Me.grpUserNamePassword.Controls.Add(Me.txtExtendDays)
        Me.grpUserNamePassword.Controls.Add(Me.lblExpirationDate)
        Me.grpUserNamePassword.Controls.Add(Me.txtPassword)
        Me.grpUserNamePassword.Controls.Add(Me.lblUserName)
        Me.grpUserNamePassword.Controls.Add(Me.txtUserName)
        Me.grpUserNamePassword.Controls.Add(Me.lblConfirmPassword)
        Me.grpUserNamePassword.Controls.Add(Me.txtConfirmPassword)
        Me.grpUserNamePassword.Controls.Add(Me.lblPassword)
        Me.grpUserNamePassword.Controls.Add(Me.Label4)
        Me.grpUserNamePassword.Controls.Add(Me.Label5)
        Me.grpUserNamePassword.Controls.Add(Me.llblPasswordHelp)
        Me.grpUserNamePassword.Location = New System.Drawing.Point(12, 162)
        Me.grpUserNamePassword.Name = "grpUserNamePassword"
        Me.grpUserNamePassword.Size = New System.Drawing.Size(425, 208)
        Me.grpUserNamePassword.TabIndex = 1
        Me.grpUserNamePassword.TabStop = False
        Me.grpUserNamePassword.Text = "Username/Password"
        '
        'lblDays
        '
        Me.lblDays.AutoSize = True
        Me.lblDays.Location = New System.Drawing.Point(334, 111)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(31, 13)
        Me.lblDays.TabIndex = 21
        Me.lblDays.Text = "Days"
        '
        'btnExtendExpDt
        '
        Me.btnExtendExpDt.Location = New System.Drawing.Point(222, 107)
        Me.btnExtendExpDt.Name = "btnExtendExpDt"
        Me.btnExtendExpDt.Size = New System.Drawing.Size(75, 23)
        Me.btnExtendExpDt.TabIndex = 4
        Me.btnExtendExpDt.Text = "&Extend"
        Me.btnExtendExpDt.UseVisualStyleBackColor = True
        '
        'lblExpirationDt
        '
        Me.lblExpirationDt.AutoSize = True
        Me.lblExpirationDt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblExpirationDt.Location = New System.Drawing.Point(127, 112)
        Me.lblExpirationDt.Name = "lblExpirationDt"
        Me.lblExpirationDt.Size = New System.Drawing.Size(0, 13)
        Me.lblExpirationDt.TabIndex = 18
        '
        'lblLastLoginAttemptDt
        '
        Me.lblLastLoginAttemptDt.AutoSize = True
        Me.lblLastLoginAttemptDt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLastLoginAttemptDt.Location = New System.Drawing.Point(127, 183)
        Me.lblLastLoginAttemptDt.Name = "lblLastLoginAttemptDt"
        Me.lblLastLoginAttemptDt.Size = New System.Drawing.Size(129, 13)
        Me.lblLastLoginAttemptDt.TabIndex = 8
        Me.lblLastLoginAttemptDt.Text = "08/02/2011 11:15:24 AM"
        '
        'lblLastLoginAttempt
        '
        Me.lblLastLoginAttempt.AutoSize = True
        Me.lblLastLoginAttempt.Location = New System.Drawing.Point(23, 183)
        Me.lblLastLoginAttempt.Name = "lblLastLoginAttempt"
        Me.lblLastLoginAttempt.Size = New System.Drawing.Size(95, 13)
        Me.lblLastLoginAttempt.TabIndex = 16
        Me.lblLastLoginAttempt.Text = "Last Login Attempt"
        '
        'chkLocked
        '
        Me.chkLocked.AutoSize = True
        Me.chkLocked.Location = New System.Drawing.Point(127, 159)
        Me.chkLocked.Name = "chkLocked"
        Me.chkLocked.Size = New System.Drawing.Size(62, 17)
        Me.chkLocked.TabIndex = 7
        Me.chkLocked.Tag = "Locked"
        Me.chkLocked.Text = "Locked"
        Me.chkLocked.UseVisualStyleBackColor = True
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Location = New System.Drawing.Point(127, 135)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(56, 17)
        Me.chkActive.TabIndex = 6
        Me.chkActive.Tag = "Active"
        Me.chkActive.Text = "Active"
        Me.chkActive.UseVisualStyleBackColor = True
        '
        'txtExtendDays
        '
        Me.txtExtendDays.Location = New System.Drawing.Point(303, 108)
        Me.txtExtendDays.MaxLength = 2
        Me.txtExtendDays.Name = "txtExtendDays"
        Me.txtExtendDays.ShortcutsEnabled = False
        Me.txtExtendDays.Size = New System.Drawing.Size(25, 20)
        Me.txtExtendDays.TabIndex = 5
        Me.txtExtendDays.Text = "0"
        '
        'lblExpirationDate
        '
        Me.lblExpirationDate.AutoSize = True
        Me.lblExpirationDate.Location = New System.Drawing.Point(39, 112)
        Me.lblExpirationDate.Name = "lblExpirationDate"
        Me.lblExpirationDate.Size = New System.Drawing.Size(79, 13)
        Me.lblExpirationDate.TabIndex = 12
        Me.lblExpirationDate.Text = "Expiration Date"
        '
        'grpSecurityQuestions
        '
        Me.grpSecurityQuestions.Controls.Add(Me.lblSecurityAnswer3)
        Me.grpSecurityQuestions.Controls.Add(Me.lblSecurityAnswer2)
        Me.grpSecurityQuestions.Controls.Add(Me.lblSecurityAnswer1)
        Me.grpSecurityQuestions.Controls.Add(Me.cboSecurityQues1)
        Me.grpSecurityQuestions.Controls.Add(Me.txtSecurityAnswer1)
        Me.grpSecurityQuestions.Controls.Add(Me.lblSecurityQuestion1)
        Me.grpSecurityQuestions.Controls.Add(Me.cboSecurityQues2)
        Me.grpSecurityQuestions.Controls.Add(Me.lblSecurityQuestion3)
        Me.grpSecurityQuestions.Controls.Add(Me.txtSecurityAnswer2)
        Me.grpSecurityQuestions.Controls.Add(Me.txtSecurityAnswer3)
        Me.grpSecurityQuestions.Controls.Add(Me.lblSecurityQuestion2)
        Me.grpSecurityQuestions.Controls.Add(Me.cboSecurityQues3)
        Me.grpSecurityQuestions.Location = New System.Drawing.Point(12, 388)
        Me.grpSecurityQuestions.Name = "grpSecurityQuestions"
        Me.grpSecurityQuestions.Size = New System.Drawing.Size(425, 206)
        Me.grpSecurityQuestions.TabIndex = 2
        Me.grpSecurityQuestions.TabStop = False
        Me.grpSecurityQuestions.Text = "Security Questions"
        '
        'lblSecurityAnswer3
        '
        Me.lblSecurityAnswer3.AutoSize = True
        Me.lblSecurityAnswer3.Location = New System.Drawing.Point(19, 183)
        Me.lblSecurityAnswer3.Name = "lblSecurityAnswer3"
        Me.lblSecurityAnswer3.Size = New System.Drawing.Size(99, 13)
        Me.lblSecurityAnswer3.TabIndex = 20
        Me.lblSecurityAnswer3.Text = "Security Answer #3"
        '
        'lblSecurityAnswer2
        '
        Me.lblSecurityAnswer2.AutoSize = True
        Me.lblSecurityAnswer2.Location = New System.Drawing.Point(19, 112)
        Me.lblSecurityAnswer2.Name = "lblSecurityAnswer2"
        Me.lblSecurityAnswer2.Size = New System.Drawing.Size(99, 13)
        Me.lblSecurityAnswer2.TabIndex = 19
        Me.lblSecurityAnswer2.Text = "Security Answer #2"
        '
        'lblSecurityAnswer1
        '
        Me.lblSecurityAnswer1.AutoSize = True
        Me.lblSecurityAnswer1.Location = New System.Drawing.Point(19, 49)
        Me.lblSecurityAnswer1.Name = "lblSecurityAnswer1"
        Me.lblSecurityAnswer1.Size = New System.Drawing.Size(99, 13)
        Me.lblSecurityAnswer1.TabIndex = 18
        Me.lblSecurityAnswer1.Text = "Security Answer #1"
        '
        'grbNewVendor
        '
        Me.grbNewVendor.Controls.Add(Me.txtFirstName)
        Me.grbNewVendor.Controls.Add(Me.lblFirstName)
        Me.grbNewVendor.Controls.Add(Me.lblLastName)
        Me.grbNewVendor.Controls.Add(Me.umeTelephoneNumber)
        Me.grbNewVendor.Controls.Add(Me.txtEmail)
        Me.grbNewVendor.Controls.Add(Me.lblEmail)
        Me.grbNewVendor.Controls.Add(Me.lblTelephone)
        Me.grbNewVendor.Controls.Add(Me.txtLastName)
        Me.grbNewVendor.Controls.Add(Me.lblContactPerson)
        Me.grbNewVendor.Controls.Add(Me.txtVendorName)
        Me.grbNewVendor.Controls.Add(Me.lblVendorName)
        Me.grbNewVendor.Location = New System.Drawing.Point(12, 12)
        Me.grbNewVendor.Name = "grbNewVendor"
        Me.grbNewVendor.Size = New System.Drawing.Size(425, 150)
        Me.grbNewVendor.TabIndex = 0
        Me.grbNewVendor.TabStop = False
        Me.grbNewVendor.Text = "Vendor Information"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(284, 64)
        Me.txtFirstName.MaxLength = 20
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(128, 20)
        Me.txtFirstName.TabIndex = 2
        Me.txtFirstName.Tag = "FirstName"
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Location = New System.Drawing.Point(285, 47)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(57, 13)
        Me.lblFirstName.TabIndex = 10
        Me.lblFirstName.Text = "First Name"
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Location = New System.Drawing.Point(130, 47)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(58, 13)
        Me.lblLastName.TabIndex = 9
        Me.lblLastName.Text = "Last Name"
        '
        'umeTelephoneNumber
        '
        Me.umeTelephoneNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.umeTelephoneNumber.InputMask = "999-999-9999"
        Me.umeTelephoneNumber.Location = New System.Drawing.Point(127, 90)
        Me.umeTelephoneNumber.Name = "umeTelephoneNumber"
        Me.umeTelephoneNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTelephoneNumber.Size = New System.Drawing.Size(89, 20)
        Me.umeTelephoneNumber.TabIndex = 3
        Me.umeTelephoneNumber.Tag = "TelephoneNumber"
        Me.umeTelephoneNumber.Text = "--"
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmail.Location = New System.Drawing.Point(127, 121)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Pattern = "^[^@]*?[@]{0,1}[A-Za-z0-9\-\.]*?$"
        Me.txtEmail.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmail.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtEmail.Size = New System.Drawing.Size(255, 20)
        Me.txtEmail.TabIndex = 4
        Me.txtEmail.Tag = "Email"
        Me.txtEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(86, 125)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(35, 13)
        Me.lblEmail.TabIndex = 6
        Me.lblEmail.Text = "E-mail"
        '
        'lblTelephone
        '
        Me.lblTelephone.AutoSize = True
        Me.lblTelephone.Location = New System.Drawing.Point(60, 96)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(58, 13)
        Me.lblTelephone.TabIndex = 4
        Me.lblTelephone.Text = "Telephone"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(127, 64)
        Me.txtLastName.MaxLength = 25
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(150, 20)
        Me.txtLastName.TabIndex = 1
        Me.txtLastName.Tag = "LastName"
        '
        'lblContactPerson
        '
        Me.lblContactPerson.AutoSize = True
        Me.lblContactPerson.Location = New System.Drawing.Point(38, 67)
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.Size = New System.Drawing.Size(80, 13)
        Me.lblContactPerson.TabIndex = 2
        Me.lblContactPerson.Text = "Contact Person"
        '
        'txtVendorName
        '
        Me.txtVendorName.Location = New System.Drawing.Point(127, 18)
        Me.txtVendorName.MaxLength = 50
        Me.txtVendorName.Name = "txtVendorName"
        Me.txtVendorName.Size = New System.Drawing.Size(255, 20)
        Me.txtVendorName.TabIndex = 0
        Me.txtVendorName.Tag = "VendorName"
        '
        'lblVendorName
        '
        Me.lblVendorName.AutoSize = True
        Me.lblVendorName.Location = New System.Drawing.Point(83, 22)
        Me.lblVendorName.Name = "lblVendorName"
        Me.lblVendorName.Size = New System.Drawing.Size(35, 13)
        Me.lblVendorName.TabIndex = 0
        Me.lblVendorName.Text = "Name"
        '
        'grbCurrentVendor
        '
        Me.grbCurrentVendor.Controls.Add(Me.lblCurrentStampNumber)
        Me.grbCurrentVendor.Controls.Add(Me.lblCurrentVendorID)
        Me.grbCurrentVendor.Controls.Add(Me.lblCurrentVendorName)
        Me.grbCurrentVendor.Controls.Add(Me.Label20)
        Me.grbCurrentVendor.Controls.Add(Me.Label21)
        Me.grbCurrentVendor.Controls.Add(Me.Label22)
        Me.grbCurrentVendor.Location = New System.Drawing.Point(13, 30)
        Me.grbCurrentVendor.Name = "grbCurrentVendor"
        Me.grbCurrentVendor.Size = New System.Drawing.Size(425, 132)
        Me.grbCurrentVendor.TabIndex = 28
        Me.grbCurrentVendor.TabStop = False
        Me.grbCurrentVendor.Text = "Vendor Information"
        '
        'lblCurrentStampNumber
        '
        Me.lblCurrentStampNumber.AutoSize = True
        Me.lblCurrentStampNumber.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCurrentStampNumber.Location = New System.Drawing.Point(107, 90)
        Me.lblCurrentStampNumber.Name = "lblCurrentStampNumber"
        Me.lblCurrentStampNumber.Size = New System.Drawing.Size(0, 13)
        Me.lblCurrentStampNumber.TabIndex = 5
        '
        'lblCurrentVendorID
        '
        Me.lblCurrentVendorID.AutoSize = True
        Me.lblCurrentVendorID.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCurrentVendorID.Location = New System.Drawing.Point(107, 59)
        Me.lblCurrentVendorID.Name = "lblCurrentVendorID"
        Me.lblCurrentVendorID.Size = New System.Drawing.Size(0, 13)
        Me.lblCurrentVendorID.TabIndex = 4
        '
        'lblCurrentVendorName
        '
        Me.lblCurrentVendorName.AutoSize = True
        Me.lblCurrentVendorName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCurrentVendorName.Location = New System.Drawing.Point(107, 28)
        Me.lblCurrentVendorName.Name = "lblCurrentVendorName"
        Me.lblCurrentVendorName.Size = New System.Drawing.Size(0, 13)
        Me.lblCurrentVendorName.TabIndex = 3
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(22, 90)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Stamp Number"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(44, 59)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(55, 13)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Vendor ID"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(27, 28)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(66, 13)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Trade Name"
        '
        'FrmOnlineProfile
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(446, 634)
        Me.Controls.Add(Me.grpSecurityQuestions)
        Me.Controls.Add(Me.grpUserNamePassword)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grbNewVendor)
        Me.Controls.Add(Me.grbCurrentVendor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmOnlineProfile"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage Web Access"
        Me.grpUserNamePassword.ResumeLayout(False)
        Me.grpUserNamePassword.PerformLayout()
        Me.grpSecurityQuestions.ResumeLayout(False)
        Me.grpSecurityQuestions.PerformLayout()
        Me.grbNewVendor.ResumeLayout(False)
        Me.grbNewVendor.PerformLayout()
        Me.grbCurrentVendor.ResumeLayout(False)
        Me.grbCurrentVendor.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtConfirmPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblConfirmPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents llblPasswordHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents cboSecurityQues1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSecurityAnswer1 As System.Windows.Forms.TextBox
    Friend WithEvents lblSecurityQuestion1 As System.Windows.Forms.Label
    Friend WithEvents lblSecurityQuestion2 As System.Windows.Forms.Label
    Friend WithEvents txtSecurityAnswer2 As System.Windows.Forms.TextBox
    Friend WithEvents cboSecurityQues2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSecurityQuestion3 As System.Windows.Forms.Label
    Friend WithEvents txtSecurityAnswer3 As System.Windows.Forms.TextBox
    Friend WithEvents cboSecurityQues3 As System.Windows.Forms.ComboBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents grpUserNamePassword As System.Windows.Forms.GroupBox
    Friend WithEvents grpSecurityQuestions As System.Windows.Forms.GroupBox
    Friend WithEvents grbNewVendor As System.Windows.Forms.GroupBox
    Friend WithEvents txtEmail As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblTelephone As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblContactPerson As System.Windows.Forms.Label
    Friend WithEvents txtVendorName As System.Windows.Forms.TextBox
    Friend WithEvents lblVendorName As System.Windows.Forms.Label
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents txtExtendDays As System.Windows.Forms.TextBox
    Friend WithEvents lblExpirationDate As System.Windows.Forms.Label
    Friend WithEvents chkLocked As System.Windows.Forms.CheckBox
    Friend WithEvents lblExpirationDt As System.Windows.Forms.Label
    Friend WithEvents lblLastLoginAttemptDt As System.Windows.Forms.Label
    Friend WithEvents lblLastLoginAttempt As System.Windows.Forms.Label
    Friend WithEvents btnExtendExpDt As System.Windows.Forms.Button
    Friend WithEvents grbCurrentVendor As System.Windows.Forms.GroupBox
    Friend WithEvents lblCurrentStampNumber As System.Windows.Forms.Label
    Friend WithEvents lblCurrentVendorID As System.Windows.Forms.Label
    Friend WithEvents lblCurrentVendorName As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label

End Class
