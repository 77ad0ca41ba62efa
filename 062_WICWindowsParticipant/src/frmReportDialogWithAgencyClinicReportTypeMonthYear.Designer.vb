<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogWithAgencyClinicReportTypeMonthYear
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CtlReportDestination1 As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpClinics As System.Windows.Forms.GroupBox
    Friend WithEvents grpAgency As System.Windows.Forms.GroupBox
    Friend WithEvents lstServiceSites As System.Windows.Forms.ListBox
    Friend WithEvents grpReportType As System.Windows.Forms.GroupBox
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents radDetail As System.Windows.Forms.RadioButton
    Friend WithEvents radSummary As System.Windows.Forms.RadioButton
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents cboAgencies As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'Do not modify the contents of this method with the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpAgency = New System.Windows.Forms.GroupBox
        Me.cboAgencies = New System.Windows.Forms.ComboBox
        Me.grpClinics = New System.Windows.Forms.GroupBox
        Me.lstServiceSites = New System.Windows.Forms.ListBox
        Me.grpReportType = New System.Windows.Forms.GroupBox
        Me.radSummary = New System.Windows.Forms.RadioButton
        Me.radDetail = New System.Windows.Forms.RadioButton
        Me.CtlReportDestination1 = New WIC.Windows.Common.ctlReportDestination
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.nudYear = New System.Windows.Forms.NumericUpDown
        Me.lblMonth = New System.Windows.Forms.Label
        Me.lblYear = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpAgency.SuspendLayout()
        Me.grpClinics.SuspendLayout()
        Me.grpReportType.SuspendLayout()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpAgency
        '
        Me.grpAgency.Controls.Add(Me.cboAgencies)
        Me.grpAgency.Location = New System.Drawing.Point(8, 8)
        Me.grpAgency.Name = "grpAgency"
        Me.grpAgency.Size = New System.Drawing.Size(360, 64)
        Me.grpAgency.TabIndex = 0
        Me.grpAgency.TabStop = False
        Me.grpAgency.Text = "Agency"
        '
        'cboAgencies
        '
        Me.cboAgencies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgencies.Location = New System.Drawing.Point(8, 24)
        Me.cboAgencies.Name = "cboAgencies"
        Me.cboAgencies.Size = New System.Drawing.Size(344, 21)
        Me.cboAgencies.TabIndex = 0
        Me.cboAgencies.Tag = "Agency"
        '
        'grpClinics
        '
        Me.grpClinics.Controls.Add(Me.lstServiceSites)
        Me.grpClinics.Location = New System.Drawing.Point(8, 80)
        Me.grpClinics.Name = "grpClinics"
        Me.grpClinics.Size = New System.Drawing.Size(360, 128)
        Me.grpClinics.TabIndex = 1
        Me.grpClinics.TabStop = False
        Me.grpClinics.Text = "Clinic(s)"
        '
        'lstServiceSites
        '
        Me.lstServiceSites.Location = New System.Drawing.Point(8, 24)
        Me.lstServiceSites.Name = "lstServiceSites"
        Me.lstServiceSites.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstServiceSites.Size = New System.Drawing.Size(344, 95)
        Me.lstServiceSites.TabIndex = 0
        Me.lstServiceSites.Tag = "Clinic"
        '
        'grpReportType
        '
        Me.grpReportType.Controls.Add(Me.radSummary)
        Me.grpReportType.Controls.Add(Me.radDetail)
        Me.grpReportType.Location = New System.Drawing.Point(8, 272)
        Me.grpReportType.Name = "grpReportType"
        Me.grpReportType.Size = New System.Drawing.Size(360, 64)
        Me.grpReportType.TabIndex = 4
        Me.grpReportType.TabStop = False
        Me.grpReportType.Text = "Report Type"
        '
        'radSummary
        '
        Me.radSummary.Location = New System.Drawing.Point(242, 24)
        Me.radSummary.Name = "radSummary"
        Me.radSummary.Size = New System.Drawing.Size(88, 24)
        Me.radSummary.TabIndex = 1
        Me.radSummary.Text = "Summary"
        '
        'radDetail
        '
        Me.radDetail.Location = New System.Drawing.Point(37, 24)
        Me.radDetail.Name = "radDetail"
        Me.radDetail.Size = New System.Drawing.Size(104, 24)
        Me.radDetail.TabIndex = 0
        Me.radDetail.Text = "Detail"
        '
        'CtlReportDestination1
        '
        Me.CtlReportDestination1.Location = New System.Drawing.Point(8, 360)
        Me.CtlReportDestination1.Name = "CtlReportDestination1"
        Me.CtlReportDestination1.OutputDestination = WIC.Reporting.OutputDestination.Preview
        Me.CtlReportDestination1.Size = New System.Drawing.Size(360, 60)
        Me.CtlReportDestination1.TabIndex = 5
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(208, 440)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "&Ok"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(296, 440)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "&Cancel"
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Location = New System.Drawing.Point(72, 232)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(121, 21)
        Me.cboMonth.TabIndex = 2
        Me.cboMonth.Tag = "Month"
        '
        'nudYear
        '
        Me.nudYear.Location = New System.Drawing.Point(272, 232)
        Me.nudYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(96, 20)
        Me.nudYear.TabIndex = 3
        Me.nudYear.Tag = "Year"
        Me.nudYear.Value = New Decimal(New Integer() {2003, 0, 0, 0})
        '
        'lblMonth
        '
        Me.lblMonth.Location = New System.Drawing.Point(16, 232)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(48, 20)
        Me.lblMonth.TabIndex = 8
        Me.lblMonth.Text = "Month"
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(232, 232)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(32, 20)
        Me.lblYear.TabIndex = 9
        Me.lblYear.Text = "Year"
        '
        'frmReportDialogWithAgencyClinicReportTypeMonthYear
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(376, 469)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.lblMonth)
        Me.Controls.Add(Me.nudYear)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.CtlReportDestination1)
        Me.Controls.Add(Me.grpReportType)
        Me.Controls.Add(Me.grpClinics)
        Me.Controls.Add(Me.grpAgency)
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Name = "frmReportDialogWithAgencyClinicReportTypeMonthYear"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmReportDialogWithAgencyClinicReportTypeMonthYear"
        Me.grpAgency.ResumeLayout(False)
        Me.grpClinics.ResumeLayout(False)
        Me.grpReportType.ResumeLayout(False)
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
