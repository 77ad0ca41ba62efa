Partial Class frmGenerateFNS798Statement
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblFederalFiscalYear As System.Windows.Forms.Label
    Friend WithEvents lblThroughAccountingPeriod As System.Windows.Forms.Label
    Friend WithEvents lblNameAndTitleOfCertfyingOfficer As System.Windows.Forms.Label
    Friend WithEvents lblTelephone As System.Windows.Forms.Label
    Friend WithEvents nudFederalFiscalYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtNameOfOfficer As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboThroughAccountingPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents umeTelephone As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmGenerateFNS798Statement))
        Me.lblFederalFiscalYear = New System.Windows.Forms.Label
        Me.lblThroughAccountingPeriod = New System.Windows.Forms.Label
        Me.lblNameAndTitleOfCertfyingOfficer = New System.Windows.Forms.Label
        Me.lblTelephone = New System.Windows.Forms.Label
        Me.nudFederalFiscalYear = New System.Windows.Forms.NumericUpDown
        Me.cboThroughAccountingPeriod = New System.Windows.Forms.ComboBox
        Me.txtNameOfOfficer = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.umeTelephone = New WIC.Windows.Common.UltraMaskedEditControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.nudFederalFiscalYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFederalFiscalYear
        '
        Me.lblFederalFiscalYear.AutoSize = True
        Me.lblFederalFiscalYear.Location = New System.Drawing.Point(84, 14)
        Me.lblFederalFiscalYear.Name = "lblFederalFiscalYear"
        Me.lblFederalFiscalYear.Size = New System.Drawing.Size(102, 16)
        Me.lblFederalFiscalYear.TabIndex = 0
        Me.lblFederalFiscalYear.Text = "Federal Fiscal Year"
        Me.lblFederalFiscalYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblThroughAccountingPeriod
        '
        Me.lblThroughAccountingPeriod.AutoSize = True
        Me.lblThroughAccountingPeriod.Location = New System.Drawing.Point(44, 38)
        Me.lblThroughAccountingPeriod.Name = "lblThroughAccountingPeriod"
        Me.lblThroughAccountingPeriod.Size = New System.Drawing.Size(141, 16)
        Me.lblThroughAccountingPeriod.TabIndex = 1
        Me.lblThroughAccountingPeriod.Text = "Through Accounting Period"
        Me.lblThroughAccountingPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNameAndTitleOfCertfyingOfficer
        '
        Me.lblNameAndTitleOfCertfyingOfficer.AutoSize = True
        Me.lblNameAndTitleOfCertfyingOfficer.Location = New System.Drawing.Point(4, 66)
        Me.lblNameAndTitleOfCertfyingOfficer.Name = "lblNameAndTitleOfCertfyingOfficer"
        Me.lblNameAndTitleOfCertfyingOfficer.Size = New System.Drawing.Size(181, 16)
        Me.lblNameAndTitleOfCertfyingOfficer.TabIndex = 2
        Me.lblNameAndTitleOfCertfyingOfficer.Text = "Name and Title of Certifying Officer"
        Me.lblNameAndTitleOfCertfyingOfficer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTelephone
        '
        Me.lblTelephone.AutoSize = True
        Me.lblTelephone.Location = New System.Drawing.Point(123, 90)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(58, 16)
        Me.lblTelephone.TabIndex = 3
        Me.lblTelephone.Text = "Telephone"
        Me.lblTelephone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudFederalFiscalYear
        '
        Me.nudFederalFiscalYear.Location = New System.Drawing.Point(188, 12)
        Me.nudFederalFiscalYear.Maximum = New Decimal(New Integer() {2005, 0, 0, 0})
        Me.nudFederalFiscalYear.Name = "nudFederalFiscalYear"
        Me.nudFederalFiscalYear.Size = New System.Drawing.Size(52, 20)
        Me.nudFederalFiscalYear.TabIndex = 0
        Me.nudFederalFiscalYear.Tag = "FederalFiscalYear"
        Me.nudFederalFiscalYear.Value = New Decimal(New Integer() {2001, 0, 0, 0})
        '
        'cboThroughAccountingPeriod
        '
        Me.cboThroughAccountingPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboThroughAccountingPeriod.Location = New System.Drawing.Point(188, 36)
        Me.cboThroughAccountingPeriod.Name = "cboThroughAccountingPeriod"
        Me.cboThroughAccountingPeriod.Size = New System.Drawing.Size(80, 21)
        Me.cboThroughAccountingPeriod.TabIndex = 1
        Me.cboThroughAccountingPeriod.Tag = "ThroughAccountingPeriod"
        '
        'txtNameOfOfficer
        '
        Me.txtNameOfOfficer.Location = New System.Drawing.Point(188, 64)
        Me.txtNameOfOfficer.Name = "txtNameOfOfficer"
        Me.txtNameOfOfficer.Size = New System.Drawing.Size(248, 20)
        Me.txtNameOfOfficer.TabIndex = 2
        Me.txtNameOfOfficer.Tag = "NameOfOfficer"
        Me.txtNameOfOfficer.Text = ""
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(281, 124)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(362, 124)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'umeTelephone
        '
        Me.umeTelephone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeTelephone.InputMask = "###-###-####"
        Me.umeTelephone.Location = New System.Drawing.Point(188, 88)
        Me.umeTelephone.Name = "umeTelephone"
        Me.umeTelephone.TabIndex = 3
        Me.umeTelephone.Tag = "Telephone"
        Me.umeTelephone.Text = "--"
        '
        'frmGenerateFNS798Statement
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(448, 153)
        Me.Controls.Add(Me.umeTelephone)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtNameOfOfficer)
        Me.Controls.Add(Me.lblTelephone)
        Me.Controls.Add(Me.lblNameAndTitleOfCertfyingOfficer)
        Me.Controls.Add(Me.lblThroughAccountingPeriod)
        Me.Controls.Add(Me.lblFederalFiscalYear)
        Me.Controls.Add(Me.cboThroughAccountingPeriod)
        Me.Controls.Add(Me.nudFederalFiscalYear)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Generate_FNS-798_Statement_Spreadsheet_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateFNS798Statement"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate FNS-798 Statement Spreadsheet"
        CType(Me.nudFederalFiscalYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
