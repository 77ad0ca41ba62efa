Partial Class frmFinancialAccount
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblFinancialAccountCode As System.Windows.Forms.Label
    Friend WithEvents txtFinancialAccountCode As System.Windows.Forms.TextBox
    Friend WithEvents lblFinancialAccountName As System.Windows.Forms.Label
    Friend WithEvents txtFinancialAccountName As System.Windows.Forms.TextBox
    Friend WithEvents grpFunds As System.Windows.Forms.GroupBox
    Friend WithEvents clbFunds As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblFinancialAccountCode = New System.Windows.Forms.Label
        Me.txtFinancialAccountCode = New System.Windows.Forms.TextBox
        Me.lblFinancialAccountName = New System.Windows.Forms.Label
        Me.txtFinancialAccountName = New System.Windows.Forms.TextBox
        Me.grpFunds = New System.Windows.Forms.GroupBox
        Me.clbFunds = New System.Windows.Forms.CheckedListBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpFunds.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFinancialAccountCode
        '
        Me.lblFinancialAccountCode.Location = New System.Drawing.Point(12, 16)
        Me.lblFinancialAccountCode.Name = "lblFinancialAccountCode"
        Me.lblFinancialAccountCode.Size = New System.Drawing.Size(136, 16)
        Me.lblFinancialAccountCode.Text = "Financial Account Code"
        '
        'txtFinancialAccountCode
        '
        Me.txtFinancialAccountCode.Location = New System.Drawing.Point(152, 12)
        Me.txtFinancialAccountCode.MaxLength = 9
        Me.txtFinancialAccountCode.Name = "txtFinancialAccountCode"
        Me.txtFinancialAccountCode.Size = New System.Drawing.Size(80, 20)
        Me.txtFinancialAccountCode.TabIndex = 0
        Me.txtFinancialAccountCode.Tag = "Financial Account Code"
        '
        'lblFinancialAccountName
        '
        Me.lblFinancialAccountName.Location = New System.Drawing.Point(12, 44)
        Me.lblFinancialAccountName.Name = "lblFinancialAccountName"
        Me.lblFinancialAccountName.Size = New System.Drawing.Size(136, 16)
        Me.lblFinancialAccountName.Text = "Financial Account Name"
        '
        'txtFinancialAccountName
        '
        Me.txtFinancialAccountName.Location = New System.Drawing.Point(152, 40)
        Me.txtFinancialAccountName.MaxLength = 50
        Me.txtFinancialAccountName.Name = "txtFinancialAccountName"
        Me.txtFinancialAccountName.Size = New System.Drawing.Size(320, 20)
        Me.txtFinancialAccountName.TabIndex = 1
        Me.txtFinancialAccountName.Tag = "Financial Account Name"
        '
        'grpFunds
        '
        Me.grpFunds.Controls.Add(Me.clbFunds)
        Me.grpFunds.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFunds.Location = New System.Drawing.Point(12, 72)
        Me.grpFunds.Name = "grpFunds"
        Me.grpFunds.Size = New System.Drawing.Size(460, 176)
        Me.grpFunds.TabIndex = 2
        Me.grpFunds.TabStop = False
        Me.grpFunds.Text = "Funds"
        '
        'clbFunds
        '
        Me.clbFunds.CheckOnClick = True
        Me.clbFunds.Location = New System.Drawing.Point(8, 20)
        Me.clbFunds.Name = "clbFunds"
        Me.clbFunds.Size = New System.Drawing.Size(444, 144)
        Me.clbFunds.TabIndex = 0
        Me.clbFunds.Tag = "Funds"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(316, 260)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(397, 260)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'frmFinancialAccount
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(484, 292)
        Me.Controls.Add(Me.lblFinancialAccountCode)
        Me.Controls.Add(Me.txtFinancialAccountCode)
        Me.Controls.Add(Me.lblFinancialAccountName)
        Me.Controls.Add(Me.txtFinancialAccountName)
        Me.Controls.Add(Me.grpFunds)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Financial_Account_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFinancialAccount"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Financial Account"
        Me.grpFunds.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
