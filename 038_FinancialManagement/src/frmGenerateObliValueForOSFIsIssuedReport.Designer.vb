Partial Class frmGenerateObliValueForOSFIsIssuedReport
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

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents UcReportDestination1 As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents grpReport As WIC.Windows.Common.GroupBox
    Friend WithEvents grpReportBy As WIC.Windows.Common.GroupBox
    Friend WithEvents lblAgency As System.Windows.Forms.Label
    Friend WithEvents lblServiceSite As System.Windows.Forms.Label
    Friend WithEvents cboServiceSite As System.Windows.Forms.ComboBox
    Friend WithEvents cboAgency As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As WIC.Windows.Common.GroupBox
    Friend WithEvents rdoAll As System.Windows.Forms.RadioButton
    Friend WithEvents rdoState As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAgency As System.Windows.Forms.RadioButton
    Friend WithEvents rdoClinic As System.Windows.Forms.RadioButton
    Friend WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents lblFederalFiscalYear As System.Windows.Forms.Label
    Friend WithEvents nudFederalFiscalYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmGenerateObliValueForOSFIsIssuedReport))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpReport = New WIC.Windows.Common.GroupBox(Me.components)
        Me.cboServiceSite = New System.Windows.Forms.ComboBox
        Me.lblServiceSite = New System.Windows.Forms.Label
        Me.cboAgency = New System.Windows.Forms.ComboBox
        Me.lblAgency = New System.Windows.Forms.Label
        Me.grpReportBy = New WIC.Windows.Common.GroupBox(Me.components)
        Me.rdoAll = New System.Windows.Forms.RadioButton
        Me.rdoState = New System.Windows.Forms.RadioButton
        Me.rdoAgency = New System.Windows.Forms.RadioButton
        Me.rdoClinic = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.lblFederalFiscalYear = New System.Windows.Forms.Label
        Me.nudFederalFiscalYear = New System.Windows.Forms.NumericUpDown
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpReport.SuspendLayout()
        Me.grpReportBy.SuspendLayout()
        CType(Me.nudFederalFiscalYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(204, 236)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(296, 236)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'grpReport
        '
        Me.grpReport.Controls.Add(Me.cboServiceSite)
        Me.grpReport.Controls.Add(Me.lblServiceSite)
        Me.grpReport.Controls.Add(Me.cboAgency)
        Me.grpReport.Controls.Add(Me.lblAgency)
        Me.grpReport.Controls.Add(Me.grpReportBy)
        Me.grpReport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReport.Location = New System.Drawing.Point(8, 40)
        Me.grpReport.Name = "grpReport"
        Me.grpReport.Size = New System.Drawing.Size(368, 128)
        Me.grpReport.TabIndex = 1
        Me.grpReport.TabStop = False
        '
        'cboServiceSite
        '
        Me.cboServiceSite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboServiceSite.Location = New System.Drawing.Point(80, 96)
        Me.cboServiceSite.Name = "cboServiceSite"
        Me.cboServiceSite.Size = New System.Drawing.Size(280, 21)
        Me.cboServiceSite.TabIndex = 6
        Me.cboServiceSite.Tag = "cboServiceSite"
        '
        'lblServiceSite
        '
        Me.lblServiceSite.AutoSize = True
        Me.lblServiceSite.Location = New System.Drawing.Point(42, 98)
        Me.lblServiceSite.Name = "lblServiceSite"
        Me.lblServiceSite.Size = New System.Drawing.Size(32, 16)
        Me.lblServiceSite.TabIndex = 3
        Me.lblServiceSite.Text = "Clinic"
        Me.lblServiceSite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.Location = New System.Drawing.Point(80, 68)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(280, 21)
        Me.cboAgency.TabIndex = 5
        Me.cboAgency.Tag = "cboAgency"
        '
        'lblAgency
        '
        Me.lblAgency.AutoSize = True
        Me.lblAgency.Location = New System.Drawing.Point(32, 70)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(42, 16)
        Me.lblAgency.TabIndex = 1
        Me.lblAgency.Text = "Agency"
        Me.lblAgency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpReportBy
        '
        Me.grpReportBy.Controls.Add(Me.rdoAll)
        Me.grpReportBy.Controls.Add(Me.rdoState)
        Me.grpReportBy.Controls.Add(Me.rdoAgency)
        Me.grpReportBy.Controls.Add(Me.rdoClinic)
        Me.grpReportBy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportBy.Location = New System.Drawing.Point(8, 16)
        Me.grpReportBy.Name = "grpReportBy"
        Me.grpReportBy.Size = New System.Drawing.Size(352, 48)
        Me.grpReportBy.TabIndex = 0
        Me.grpReportBy.TabStop = False
        Me.grpReportBy.Text = "Report By"
        '
        'rdoAll
        '
        Me.rdoAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoAll.Location = New System.Drawing.Point(286, 20)
        Me.rdoAll.Name = "rdoAll"
        Me.rdoAll.Size = New System.Drawing.Size(56, 24)
        Me.rdoAll.TabIndex = 4
        Me.rdoAll.Tag = "rdoAll"
        Me.rdoAll.Text = "All"
        '
        'rdoState
        '
        Me.rdoState.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoState.Location = New System.Drawing.Point(200, 20)
        Me.rdoState.Name = "rdoState"
        Me.rdoState.Size = New System.Drawing.Size(56, 24)
        Me.rdoState.TabIndex = 3
        Me.rdoState.Tag = "rdoState"
        Me.rdoState.Text = "State"
        '
        'rdoAgency
        '
        Me.rdoAgency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoAgency.Location = New System.Drawing.Point(106, 20)
        Me.rdoAgency.Name = "rdoAgency"
        Me.rdoAgency.Size = New System.Drawing.Size(64, 24)
        Me.rdoAgency.TabIndex = 2
        Me.rdoAgency.Tag = "rdoAgency"
        Me.rdoAgency.Text = "Agency"
        '
        'rdoClinic
        '
        Me.rdoClinic.Checked = True
        Me.rdoClinic.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoClinic.Location = New System.Drawing.Point(8, 20)
        Me.rdoClinic.Name = "rdoClinic"
        Me.rdoClinic.Size = New System.Drawing.Size(68, 24)
        Me.rdoClinic.TabIndex = 1
        Me.rdoClinic.TabStop = True
        Me.rdoClinic.Tag = "rdoClinic"
        Me.rdoClinic.Text = "Clinic"
        '
        'GroupBox1
        '
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(388, 68)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Report Destination"
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.DockPadding.All = 8
        Me.CtlReportDestination.Location = New System.Drawing.Point(1, 168)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Screen
        Me.CtlReportDestination.Size = New System.Drawing.Size(383, 67)
        Me.CtlReportDestination.TabIndex = 2
        '
        'lblFederalFiscalYear
        '
        Me.lblFederalFiscalYear.AutoSize = True
        Me.lblFederalFiscalYear.Location = New System.Drawing.Point(12, 16)
        Me.lblFederalFiscalYear.Name = "lblFederalFiscalYear"
        Me.lblFederalFiscalYear.Size = New System.Drawing.Size(102, 16)
        Me.lblFederalFiscalYear.TabIndex = 12
        Me.lblFederalFiscalYear.Text = "Federal Fiscal Year"
        Me.lblFederalFiscalYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudFederalFiscalYear
        '
        Me.nudFederalFiscalYear.Location = New System.Drawing.Point(124, 12)
        Me.nudFederalFiscalYear.Maximum = New Decimal(New Integer() {2005, 0, 0, 0})
        Me.nudFederalFiscalYear.Name = "nudFederalFiscalYear"
        Me.nudFederalFiscalYear.Size = New System.Drawing.Size(56, 20)
        Me.nudFederalFiscalYear.TabIndex = 0
        Me.nudFederalFiscalYear.Tag = "FederalFiscalYear"
        Me.nudFederalFiscalYear.Value = New Decimal(New Integer() {2001, 0, 0, 0})
        '
        'frmGenerateObliValueForOSFIsIssuedReport
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(386, 268)
        Me.Controls.Add(Me.lblFederalFiscalYear)
        Me.Controls.Add(Me.nudFederalFiscalYear)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.Controls.Add(Me.grpReport)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Generate_Obligation_Value_for_Outstanding_Food_Instruments_Issued_Report_" & _
        "SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateObliValueForOSFIsIssuedReport"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Obligation Value for Outstanding FIs Issued"
        Me.grpReport.ResumeLayout(False)
        Me.grpReportBy.ResumeLayout(False)
        CType(Me.nudFederalFiscalYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
