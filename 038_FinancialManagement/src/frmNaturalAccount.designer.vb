<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNaturalAccount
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
    Friend WithEvents lblNaturalAccountName As System.Windows.Forms.Label
    Friend WithEvents lblNaturalAccountCode As System.Windows.Forms.Label
    Friend WithEvents lblAccountType As System.Windows.Forms.Label
    Friend WithEvents grpNormalBalance As System.Windows.Forms.GroupBox
    Friend WithEvents chkAgencyRequired As System.Windows.Forms.CheckBox
    Friend WithEvents lblNormalBalance As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtNaturalAccountName As System.Windows.Forms.TextBox
    Friend WithEvents txtNaturalAccountCode As System.Windows.Forms.TextBox
    Friend WithEvents cboAccountType As System.Windows.Forms.ComboBox
    Friend WithEvents radCredit As System.Windows.Forms.RadioButton
    Friend WithEvents radDebit As System.Windows.Forms.RadioButton
    Friend WithEvents chkMandatoryAccount As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmNaturalAccount))
        Me.txtNaturalAccountName = New System.Windows.Forms.TextBox
        Me.lblNaturalAccountName = New System.Windows.Forms.Label
        Me.lblNaturalAccountCode = New System.Windows.Forms.Label
        Me.cboAccountType = New System.Windows.Forms.ComboBox
        Me.lblAccountType = New System.Windows.Forms.Label
        Me.lblNormalBalance = New System.Windows.Forms.Label
        Me.grpNormalBalance = New System.Windows.Forms.GroupBox
        Me.radCredit = New System.Windows.Forms.RadioButton
        Me.radDebit = New System.Windows.Forms.RadioButton
        Me.chkAgencyRequired = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.txtNaturalAccountCode = New System.Windows.Forms.TextBox
        Me.chkMandatoryAccount = New System.Windows.Forms.CheckBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpNormalBalance.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNaturalAccountName
        '
        Me.txtNaturalAccountName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNaturalAccountName.Location = New System.Drawing.Point(132, 33)
        Me.txtNaturalAccountName.MaxLength = 50
        Me.txtNaturalAccountName.Name = "txtNaturalAccountName"
        Me.txtNaturalAccountName.Size = New System.Drawing.Size(360, 20)
        Me.txtNaturalAccountName.TabIndex = 3
        Me.txtNaturalAccountName.Tag = "NaturalAccountName"
        Me.txtNaturalAccountName.Text = ""
        '
        'lblNaturalAccountName
        '
        Me.lblNaturalAccountName.AutoSize = True
        Me.lblNaturalAccountName.Location = New System.Drawing.Point(8, 35)
        Me.lblNaturalAccountName.Name = "lblNaturalAccountName"
        Me.lblNaturalAccountName.Size = New System.Drawing.Size(118, 16)
        Me.lblNaturalAccountName.TabIndex = 2
        Me.lblNaturalAccountName.Text = "Natural Account Name"
        Me.lblNaturalAccountName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNaturalAccountCode
        '
        Me.lblNaturalAccountCode.AutoSize = True
        Me.lblNaturalAccountCode.Location = New System.Drawing.Point(12, 12)
        Me.lblNaturalAccountCode.Name = "lblNaturalAccountCode"
        Me.lblNaturalAccountCode.Size = New System.Drawing.Size(115, 16)
        Me.lblNaturalAccountCode.TabIndex = 0
        Me.lblNaturalAccountCode.Text = "Natural Account Code"
        Me.lblNaturalAccountCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAccountType
        '
        Me.cboAccountType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccountType.Location = New System.Drawing.Point(132, 57)
        Me.cboAccountType.Name = "cboAccountType"
        Me.cboAccountType.Size = New System.Drawing.Size(112, 21)
        Me.cboAccountType.TabIndex = 5
        Me.cboAccountType.Tag = "AccountType"
        '
        'lblAccountType
        '
        Me.lblAccountType.AutoSize = True
        Me.lblAccountType.Location = New System.Drawing.Point(48, 59)
        Me.lblAccountType.Name = "lblAccountType"
        Me.lblAccountType.Size = New System.Drawing.Size(73, 16)
        Me.lblAccountType.TabIndex = 4
        Me.lblAccountType.Text = "Account Type"
        Me.lblAccountType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNormalBalance
        '
        Me.lblNormalBalance.AutoSize = True
        Me.lblNormalBalance.Location = New System.Drawing.Point(40, 96)
        Me.lblNormalBalance.Name = "lblNormalBalance"
        Me.lblNormalBalance.Size = New System.Drawing.Size(85, 16)
        Me.lblNormalBalance.TabIndex = 6
        Me.lblNormalBalance.Text = "Normal Balance"
        Me.lblNormalBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpNormalBalance
        '
        Me.grpNormalBalance.Controls.Add(Me.radCredit)
        Me.grpNormalBalance.Controls.Add(Me.radDebit)
        Me.grpNormalBalance.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpNormalBalance.Location = New System.Drawing.Point(132, 83)
        Me.grpNormalBalance.Name = "grpNormalBalance"
        Me.grpNormalBalance.Size = New System.Drawing.Size(200, 32)
        Me.grpNormalBalance.TabIndex = 7
        Me.grpNormalBalance.TabStop = False
        Me.grpNormalBalance.Tag = "NormalBalance"
        '
        'radCredit
        '
        Me.radCredit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radCredit.Location = New System.Drawing.Point(88, 11)
        Me.radCredit.Name = "radCredit"
        Me.radCredit.Size = New System.Drawing.Size(48, 16)
        Me.radCredit.TabIndex = 9
        Me.radCredit.Tag = "CreditBalance"
        Me.radCredit.Text = "Credit"
        '
        'radDebit
        '
        Me.radDebit.Checked = True
        Me.radDebit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radDebit.Location = New System.Drawing.Point(8, 10)
        Me.radDebit.Name = "radDebit"
        Me.radDebit.Size = New System.Drawing.Size(48, 16)
        Me.radDebit.TabIndex = 8
        Me.radDebit.TabStop = True
        Me.radDebit.Tag = "DebitBalance"
        Me.radDebit.Text = "Debit"
        '
        'chkAgencyRequired
        '
        Me.chkAgencyRequired.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAgencyRequired.Location = New System.Drawing.Point(132, 148)
        Me.chkAgencyRequired.Name = "chkAgencyRequired"
        Me.chkAgencyRequired.Size = New System.Drawing.Size(108, 24)
        Me.chkAgencyRequired.TabIndex = 11
        Me.chkAgencyRequired.Tag = "AgencyRequired"
        Me.chkAgencyRequired.Text = "Agency Required"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(416, 188)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(336, 188)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "OK"
        '
        'txtNaturalAccountCode
        '
        Me.txtNaturalAccountCode.Location = New System.Drawing.Point(132, 8)
        Me.txtNaturalAccountCode.MaxLength = 6
        Me.txtNaturalAccountCode.Name = "txtNaturalAccountCode"
        Me.txtNaturalAccountCode.Size = New System.Drawing.Size(52, 20)
        Me.txtNaturalAccountCode.TabIndex = 1
        Me.txtNaturalAccountCode.Tag = "NaturalAccountCode"
        Me.txtNaturalAccountCode.Text = ""
        '
        'chkMandatoryAccount
        '
        Me.chkMandatoryAccount.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMandatoryAccount.Location = New System.Drawing.Point(132, 120)
        Me.chkMandatoryAccount.Name = "chkMandatoryAccount"
        Me.chkMandatoryAccount.Size = New System.Drawing.Size(120, 24)
        Me.chkMandatoryAccount.TabIndex = 10
        Me.chkMandatoryAccount.Tag = "MandatoryAccount"
        Me.chkMandatoryAccount.Text = "Mandatory Account"
        '
        'frmNaturalAccount
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(500, 217)
        Me.Controls.Add(Me.txtNaturalAccountCode)
        Me.Controls.Add(Me.lblNormalBalance)
        Me.Controls.Add(Me.lblAccountType)
        Me.Controls.Add(Me.txtNaturalAccountName)
        Me.Controls.Add(Me.lblNaturalAccountName)
        Me.Controls.Add(Me.lblNaturalAccountCode)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkAgencyRequired)
        Me.Controls.Add(Me.chkMandatoryAccount)
        Me.Controls.Add(Me.grpNormalBalance)
        Me.Controls.Add(Me.cboAccountType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Natural_Account_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNaturalAccount"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Natural Account"
        Me.grpNormalBalance.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
