Partial Class frmGenerateFundBudget
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblFund As System.Windows.Forms.Label
    Friend WithEvents cboFund As System.Windows.Forms.ComboBox
    Friend WithEvents lblAccountingPeriod As System.Windows.Forms.Label
    Friend WithEvents cboAccountingPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblFund = New System.Windows.Forms.Label
        Me.cboFund = New System.Windows.Forms.ComboBox
        Me.lblAccountingPeriod = New System.Windows.Forms.Label
        Me.cboAccountingPeriod = New System.Windows.Forms.ComboBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(396, 78)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(312, 78)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'lblFund
        '
        Me.lblFund.AutoSize = True
        Me.lblFund.Location = New System.Drawing.Point(72, 12)
        Me.lblFund.Name = "lblFund"
        Me.lblFund.Size = New System.Drawing.Size(30, 16)
        Me.lblFund.TabIndex = 38
        Me.lblFund.Text = "Fund"
        Me.lblFund.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFund
        '
        Me.cboFund.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFund.Location = New System.Drawing.Point(108, 12)
        Me.cboFund.Name = "cboFund"
        Me.cboFund.Size = New System.Drawing.Size(360, 21)
        Me.cboFund.TabIndex = 0
        Me.cboFund.Tag = "Fund"
        '
        'lblAccountingPeriod
        '
        Me.lblAccountingPeriod.AutoSize = True
        Me.lblAccountingPeriod.Location = New System.Drawing.Point(8, 44)
        Me.lblAccountingPeriod.Name = "lblAccountingPeriod"
        Me.lblAccountingPeriod.Size = New System.Drawing.Size(96, 16)
        Me.lblAccountingPeriod.TabIndex = 40
        Me.lblAccountingPeriod.Text = "Accounting Period"
        Me.lblAccountingPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAccountingPeriod
        '
        Me.cboAccountingPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccountingPeriod.Location = New System.Drawing.Point(108, 40)
        Me.cboAccountingPeriod.Name = "cboAccountingPeriod"
        Me.cboAccountingPeriod.Size = New System.Drawing.Size(104, 21)
        Me.cboAccountingPeriod.TabIndex = 1
        Me.cboAccountingPeriod.Tag = "Accounting Period"
        '
        'frmGenerateFundBudget
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(482, 108)
        Me.Controls.Add(Me.lblAccountingPeriod)
        Me.Controls.Add(Me.lblFund)
        Me.Controls.Add(Me.cboAccountingPeriod)
        Me.Controls.Add(Me.cboFund)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Generate_Fund_Budget_Spreadsheet_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateFundBudget"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmGenerateFundBudget"
        Me.ResumeLayout(False)

    End Sub

End Class
