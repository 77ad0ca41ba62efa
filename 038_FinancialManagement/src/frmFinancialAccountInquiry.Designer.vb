Partial Class frmFinancialAccountInquiry
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents grpCriteria As System.Windows.Forms.GroupBox
    Friend WithEvents lblFund As System.Windows.Forms.Label
    Friend WithEvents cboFund As System.Windows.Forms.ComboBox
    Friend WithEvents lblFinancialAccount As System.Windows.Forms.Label
    Friend WithEvents cboFinancialAccount As System.Windows.Forms.ComboBox
    Friend WithEvents lblNaturalAccount As System.Windows.Forms.Label
    Friend WithEvents cboNaturalAccount As System.Windows.Forms.ComboBox
    Friend WithEvents lblAccountingPeriod As System.Windows.Forms.Label
    Friend WithEvents cboAccountingPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents lblValueType As System.Windows.Forms.Label
    Friend WithEvents cboValueType As System.Windows.Forms.ComboBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents grpBalances As System.Windows.Forms.GroupBox
    Friend WithEvents dgBalances As WIC.Windows.Common.DataGrid
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.grpCriteria = New System.Windows.Forms.GroupBox
        Me.lblFund = New System.Windows.Forms.Label
        Me.cboFund = New System.Windows.Forms.ComboBox
        Me.lblFinancialAccount = New System.Windows.Forms.Label
        Me.cboFinancialAccount = New System.Windows.Forms.ComboBox
        Me.lblNaturalAccount = New System.Windows.Forms.Label
        Me.cboNaturalAccount = New System.Windows.Forms.ComboBox
        Me.lblAccountingPeriod = New System.Windows.Forms.Label
        Me.cboAccountingPeriod = New System.Windows.Forms.ComboBox
        Me.lblValueType = New System.Windows.Forms.Label
        Me.cboValueType = New System.Windows.Forms.ComboBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.grpBalances = New System.Windows.Forms.GroupBox
        Me.dgBalances = New WIC.Windows.Common.DataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpCriteria.SuspendLayout()
        Me.grpBalances.SuspendLayout()
        CType(Me.dgBalances, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpCriteria
        '
        Me.grpCriteria.Controls.Add(Me.lblFund)
        Me.grpCriteria.Controls.Add(Me.cboFund)
        Me.grpCriteria.Controls.Add(Me.lblFinancialAccount)
        Me.grpCriteria.Controls.Add(Me.cboFinancialAccount)
        Me.grpCriteria.Controls.Add(Me.lblNaturalAccount)
        Me.grpCriteria.Controls.Add(Me.cboNaturalAccount)
        Me.grpCriteria.Controls.Add(Me.lblAccountingPeriod)
        Me.grpCriteria.Controls.Add(Me.cboAccountingPeriod)
        Me.grpCriteria.Controls.Add(Me.lblValueType)
        Me.grpCriteria.Controls.Add(Me.cboValueType)
        Me.grpCriteria.Controls.Add(Me.btnSearch)
        Me.grpCriteria.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCriteria.Location = New System.Drawing.Point(8, 8)
        Me.grpCriteria.Name = "grpCriteria"
        Me.grpCriteria.Size = New System.Drawing.Size(480, 184)
        Me.grpCriteria.TabIndex = 0
        Me.grpCriteria.TabStop = False
        Me.grpCriteria.Text = "Search Criteria"
        '
        'lblFund
        '
        Me.lblFund.Location = New System.Drawing.Point(12, 24)
        Me.lblFund.Name = "lblFund"
        Me.lblFund.Size = New System.Drawing.Size(110, 16)
        Me.lblFund.Text = "Fund"
        '
        'cboFund
        '
        Me.cboFund.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFund.Location = New System.Drawing.Point(128, 20)
        Me.cboFund.Name = "cboFund"
        Me.cboFund.Size = New System.Drawing.Size(340, 21)
        Me.cboFund.TabIndex = 0
        Me.cboFund.Tag = "Fund"
        '
        'lblFinancialAccount
        '
        Me.lblFinancialAccount.Location = New System.Drawing.Point(12, 52)
        Me.lblFinancialAccount.Name = "lblFinancialAccount"
        Me.lblFinancialAccount.Size = New System.Drawing.Size(110, 16)
        Me.lblFinancialAccount.Text = "Financial Account"
        '
        'cboFinancialAccount
        '
        Me.cboFinancialAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFinancialAccount.Location = New System.Drawing.Point(128, 48)
        Me.cboFinancialAccount.Name = "cboFinancialAccount"
        Me.cboFinancialAccount.Size = New System.Drawing.Size(340, 21)
        Me.cboFinancialAccount.TabIndex = 1
        Me.cboFinancialAccount.Tag = "Financial Account"
        '
        'lblNaturalAccount
        '
        Me.lblNaturalAccount.Location = New System.Drawing.Point(12, 80)
        Me.lblNaturalAccount.Name = "lblNaturalAccount"
        Me.lblNaturalAccount.Size = New System.Drawing.Size(110, 16)
        Me.lblNaturalAccount.Text = "Natural Account"
        '
        'cboNaturalAccount
        '
        Me.cboNaturalAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNaturalAccount.Location = New System.Drawing.Point(128, 76)
        Me.cboNaturalAccount.Name = "cboNaturalAccount"
        Me.cboNaturalAccount.Size = New System.Drawing.Size(340, 21)
        Me.cboNaturalAccount.TabIndex = 2
        Me.cboNaturalAccount.Tag = "Natural Account"
        '
        'lblAccountingPeriod
        '
        Me.lblAccountingPeriod.Location = New System.Drawing.Point(12, 108)
        Me.lblAccountingPeriod.Name = "lblAccountingPeriod"
        Me.lblAccountingPeriod.Size = New System.Drawing.Size(110, 16)
        Me.lblAccountingPeriod.Text = "Accounting Period"
        '
        'cboAccountingPeriod
        '
        Me.cboAccountingPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccountingPeriod.Location = New System.Drawing.Point(128, 104)
        Me.cboAccountingPeriod.Name = "cboAccountingPeriod"
        Me.cboAccountingPeriod.Size = New System.Drawing.Size(340, 21)
        Me.cboAccountingPeriod.TabIndex = 3
        Me.cboAccountingPeriod.Tag = "Accounting Period"
        '
        'lblValueType
        '
        Me.lblValueType.Location = New System.Drawing.Point(12, 136)
        Me.lblValueType.Name = "lblValueType"
        Me.lblValueType.Size = New System.Drawing.Size(110, 16)
        Me.lblValueType.Text = "Value Type"
        '
        'cboValueType
        '
        Me.cboValueType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboValueType.Location = New System.Drawing.Point(128, 132)
        Me.cboValueType.Name = "cboValueType"
        Me.cboValueType.Size = New System.Drawing.Size(340, 21)
        Me.cboValueType.TabIndex = 4
        Me.cboValueType.Tag = "Value Type"
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(393, 156)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.TabIndex = 5
        Me.btnSearch.Text = "&Search"
        '
        'grpBalances
        '
        Me.grpBalances.Controls.Add(Me.dgBalances)
        Me.grpBalances.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpBalances.Location = New System.Drawing.Point(8, 200)
        Me.grpBalances.Name = "grpBalances"
        Me.grpBalances.Size = New System.Drawing.Size(480, 120)
        Me.grpBalances.TabIndex = 1
        Me.grpBalances.TabStop = False
        Me.grpBalances.Text = "Balances"
        '
        'dgBalances
        '
        Me.dgBalances.AllowNavigation = False
        Me.dgBalances.AllowSorting = False
        Me.dgBalances.BackgroundColor = System.Drawing.Color.White
        Me.dgBalances.CaptionVisible = False
        Me.dgBalances.DataMember = ""
        Me.dgBalances.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgBalances.Location = New System.Drawing.Point(8, 16)
        Me.dgBalances.Mode = WIC.Windows.Common.SelectionMode.FullRowSelect
        Me.dgBalances.Name = "dgBalances"
        Me.dgBalances.ReadOnly = True
        Me.dgBalances.RowHeadersVisible = False
        Me.dgBalances.Size = New System.Drawing.Size(464, 96)
        Me.dgBalances.TabIndex = 0
        Me.dgBalances.Tag = "Balances"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(413, 332)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        '
        'frmFinancialAccountInquiry
        '
        Me.AcceptButton = Me.btnSearch
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(496, 364)
        Me.Controls.Add(Me.grpCriteria)
        Me.Controls.Add(Me.grpBalances)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Financial_Account_Inquiry_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFinancialAccountInquiry"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Financial Account Inquiry"
        Me.grpCriteria.ResumeLayout(False)
        Me.grpBalances.ResumeLayout(False)
        CType(Me.dgBalances, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
