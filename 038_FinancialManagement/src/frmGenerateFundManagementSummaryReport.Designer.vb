Imports DRALENIA

Partial Public Class frmGenerateFundManagementSummaryReport
    Inherits BPDS.Windows.Forms.Form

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
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblFederalFiscalYear As System.Windows.Forms.Label
    Friend WithEvents cboNaturalAccount As System.Windows.Forms.ComboBox
    Friend WithEvents lblNaturalAccount As System.Windows.Forms.Label
    Friend WithEvents nudFederalFiscalYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmGenerateFundManagementSummaryReport))
        Me.lblFederalFiscalYear = New System.Windows.Forms.Label
        Me.cboNaturalAccount = New System.Windows.Forms.ComboBox
        Me.lblNaturalAccount = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.nudFederalFiscalYear = New System.Windows.Forms.NumericUpDown
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.nudFederalFiscalYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFederalFiscalYear
        '
        Me.lblFederalFiscalYear.AutoSize = True
        Me.lblFederalFiscalYear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFederalFiscalYear.Location = New System.Drawing.Point(12, 11)
        Me.lblFederalFiscalYear.Name = "lblFederalFiscalYear"
        Me.lblFederalFiscalYear.Size = New System.Drawing.Size(102, 16)
        Me.lblFederalFiscalYear.TabIndex = 0
        Me.lblFederalFiscalYear.Text = "Federal Fiscal Year"
        '
        'cboNaturalAccount
        '
        Me.cboNaturalAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNaturalAccount.Location = New System.Drawing.Point(112, 40)
        Me.cboNaturalAccount.Name = "cboNaturalAccount"
        Me.cboNaturalAccount.Size = New System.Drawing.Size(280, 21)
        Me.cboNaturalAccount.TabIndex = 1
        Me.cboNaturalAccount.Tag = "Natural Account"
        '
        'lblNaturalAccount
        '
        Me.lblNaturalAccount.AutoSize = True
        Me.lblNaturalAccount.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblNaturalAccount.Location = New System.Drawing.Point(25, 40)
        Me.lblNaturalAccount.Name = "lblNaturalAccount"
        Me.lblNaturalAccount.Size = New System.Drawing.Size(85, 16)
        Me.lblNaturalAccount.TabIndex = 2
        Me.lblNaturalAccount.Text = "Natural Account"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(224, 137)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(312, 137)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.DockPadding.All = 8
        Me.CtlReportDestination.Location = New System.Drawing.Point(0, 62)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.File
        Me.CtlReportDestination.Size = New System.Drawing.Size(400, 72)
        Me.CtlReportDestination.TabIndex = 2
        '
        'nudFederalFiscalYear
        '
        Me.nudFederalFiscalYear.BackColor = System.Drawing.Color.White
        Me.nudFederalFiscalYear.Location = New System.Drawing.Point(112, 8)
        Me.nudFederalFiscalYear.Maximum = New Decimal(New Integer() {2005, 0, 0, 0})
        Me.nudFederalFiscalYear.Minimum = New Decimal(New Integer() {1999, 0, 0, 0})
        Me.nudFederalFiscalYear.Name = "nudFederalFiscalYear"
        Me.nudFederalFiscalYear.ReadOnly = True
        Me.nudFederalFiscalYear.Size = New System.Drawing.Size(72, 20)
        Me.nudFederalFiscalYear.TabIndex = 0
        Me.nudFederalFiscalYear.Tag = "Federal Fiscal Year"
        Me.nudFederalFiscalYear.Value = New Decimal(New Integer() {2001, 0, 0, 0})
        '
        'frmGenerateFundManagementSummaryReport
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(400, 166)
        Me.Controls.Add(Me.nudFederalFiscalYear)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.cboNaturalAccount)
        Me.Controls.Add(Me.lblNaturalAccount)
        Me.Controls.Add(Me.lblFederalFiscalYear)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Generate_Fund_Management_Summary_Report_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateFundManagementSummaryReport"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Generate Fund Management Summary Report"
        CType(Me.nudFederalFiscalYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
