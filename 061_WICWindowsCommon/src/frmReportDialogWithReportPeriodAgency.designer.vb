<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmReportDialogWithReportPeriodAgency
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents grpReportPeriod As System.Windows.Forms.GroupBox
    Public WithEvents rdoYearly As System.Windows.Forms.RadioButton
    Public WithEvents rdoQuarterly As System.Windows.Forms.RadioButton
    Public WithEvents grpAgency As System.Windows.Forms.GroupBox
    Public WithEvents grpReportBy As System.Windows.Forms.GroupBox
    Public WithEvents rdoAll As System.Windows.Forms.RadioButton
    Public WithEvents rdoState As System.Windows.Forms.RadioButton
    Public WithEvents rdoAgency As System.Windows.Forms.RadioButton
    Public WithEvents cboAgency As System.Windows.Forms.ComboBox
    Public WithEvents lblAgency As System.Windows.Forms.Label
    Public WithEvents cboMonth As System.Windows.Forms.ComboBox
    Public WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Public WithEvents lblYear As System.Windows.Forms.Label
    Public WithEvents lblMonth As System.Windows.Forms.Label
    Public WithEvents grpMonthYear As System.Windows.Forms.GroupBox
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents CtlReportDestination As ctlReportDestination
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpReportPeriod = New System.Windows.Forms.GroupBox
        Me.rdoYearly = New System.Windows.Forms.RadioButton
        Me.rdoQuarterly = New System.Windows.Forms.RadioButton
        Me.grpAgency = New System.Windows.Forms.GroupBox
        Me.grpReportBy = New System.Windows.Forms.GroupBox
        Me.rdoAll = New System.Windows.Forms.RadioButton
        Me.rdoState = New System.Windows.Forms.RadioButton
        Me.rdoAgency = New System.Windows.Forms.RadioButton
        Me.cboAgency = New System.Windows.Forms.ComboBox
        Me.lblAgency = New System.Windows.Forms.Label
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.nudYear = New System.Windows.Forms.NumericUpDown
        Me.lblYear = New System.Windows.Forms.Label
        Me.lblMonth = New System.Windows.Forms.Label
        Me.grpMonthYear = New System.Windows.Forms.GroupBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpReportPeriod.SuspendLayout()
        Me.grpAgency.SuspendLayout()
        Me.grpReportBy.SuspendLayout()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMonthYear.SuspendLayout()
        Me.SuspendLayout()
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.DockPadding.All = 8
        Me.CtlReportDestination.Location = New System.Drawing.Point(0, 264)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Screen
        Me.CtlReportDestination.Size = New System.Drawing.Size(405, 80)
        Me.CtlReportDestination.TabIndex = 3
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(232, 352)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(321, 352)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'grpReportPeriod
        '
        Me.grpReportPeriod.Controls.Add(Me.rdoYearly)
        Me.grpReportPeriod.Controls.Add(Me.rdoQuarterly)
        Me.grpReportPeriod.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportPeriod.Location = New System.Drawing.Point(8, 8)
        Me.grpReportPeriod.Name = "grpReportPeriod"
        Me.grpReportPeriod.Size = New System.Drawing.Size(388, 56)
        Me.grpReportPeriod.TabIndex = 0
        Me.grpReportPeriod.TabStop = False
        Me.grpReportPeriod.Text = " Report period   "
        '
        'rdoYearly
        '
        Me.rdoYearly.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoYearly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdoYearly.Location = New System.Drawing.Point(313, 21)
        Me.rdoYearly.Name = "rdoYearly"
        Me.rdoYearly.Size = New System.Drawing.Size(64, 24)
        Me.rdoYearly.TabIndex = 1
        Me.rdoYearly.Tag = "Yearly"
        Me.rdoYearly.Text = "Yearly"
        '
        'rdoQuarterly
        '
        Me.rdoQuarterly.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoQuarterly.Location = New System.Drawing.Point(23, 21)
        Me.rdoQuarterly.Name = "rdoQuarterly"
        Me.rdoQuarterly.Size = New System.Drawing.Size(64, 24)
        Me.rdoQuarterly.TabIndex = 0
        Me.rdoQuarterly.Tag = "ReportByAgency"
        Me.rdoQuarterly.Text = "Quarterly"
        '
        'grpAgency
        '
        Me.grpAgency.Controls.Add(Me.grpReportBy)
        Me.grpAgency.Controls.Add(Me.cboAgency)
        Me.grpAgency.Controls.Add(Me.lblAgency)
        Me.grpAgency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAgency.Location = New System.Drawing.Point(8, 128)
        Me.grpAgency.Name = "grpAgency"
        Me.grpAgency.Size = New System.Drawing.Size(388, 128)
        Me.grpAgency.TabIndex = 2
        Me.grpAgency.TabStop = False
        '
        'grpReportBy
        '
        Me.grpReportBy.Controls.Add(Me.rdoAll)
        Me.grpReportBy.Controls.Add(Me.rdoState)
        Me.grpReportBy.Controls.Add(Me.rdoAgency)
        Me.grpReportBy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportBy.Location = New System.Drawing.Point(8, 16)
        Me.grpReportBy.Name = "grpReportBy"
        Me.grpReportBy.Size = New System.Drawing.Size(368, 56)
        Me.grpReportBy.TabIndex = 0
        Me.grpReportBy.TabStop = False
        Me.grpReportBy.Text = " Report by"
        '
        'rdoAll
        '
        Me.rdoAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoAll.Location = New System.Drawing.Point(304, 24)
        Me.rdoAll.Name = "rdoAll"
        Me.rdoAll.Size = New System.Drawing.Size(48, 24)
        Me.rdoAll.TabIndex = 2
        Me.rdoAll.Tag = "All"
        Me.rdoAll.Text = "All"
        '
        'rdoState
        '
        Me.rdoState.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoState.Location = New System.Drawing.Point(168, 24)
        Me.rdoState.Name = "rdoState"
        Me.rdoState.Size = New System.Drawing.Size(48, 24)
        Me.rdoState.TabIndex = 1
        Me.rdoState.Tag = "State"
        Me.rdoState.Text = "State"
        '
        'rdoAgency
        '
        Me.rdoAgency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoAgency.Location = New System.Drawing.Point(24, 24)
        Me.rdoAgency.Name = "rdoAgency"
        Me.rdoAgency.Size = New System.Drawing.Size(64, 24)
        Me.rdoAgency.TabIndex = 0
        Me.rdoAgency.Tag = "ReportBy Agency"
        Me.rdoAgency.Text = "Agency"
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.ItemHeight = 14
        Me.cboAgency.Location = New System.Drawing.Point(72, 88)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(304, 21)
        Me.cboAgency.TabIndex = 2
        Me.cboAgency.Tag = "Agency"
        '
        'lblAgency
        '
        Me.lblAgency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAgency.Location = New System.Drawing.Point(24, 91)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(40, 17)
        Me.lblAgency.TabIndex = 1
        Me.lblAgency.Text = "Agency"
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Location = New System.Drawing.Point(56, 16)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(128, 21)
        Me.cboMonth.TabIndex = 1
        Me.cboMonth.Tag = "Month"
        '
        'nudYear
        '
        Me.nudYear.BackColor = System.Drawing.Color.White
        Me.nudYear.Location = New System.Drawing.Point(324, 16)
        Me.nudYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1990, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(52, 20)
        Me.nudYear.TabIndex = 2
        Me.nudYear.Tag = "Year"
        Me.nudYear.Value = New Decimal(New Integer() {2004, 0, 0, 0})
        '
        'lblYear
        '
        Me.lblYear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblYear.Location = New System.Drawing.Point(280, 16)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(32, 16)
        Me.lblYear.TabIndex = 3
        Me.lblYear.Text = "Year "
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMonth
        '
        Me.lblMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMonth.Location = New System.Drawing.Point(8, 16)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(32, 16)
        Me.lblMonth.TabIndex = 22
        Me.lblMonth.Text = "Month "
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpMonthYear
        '
        Me.grpMonthYear.Controls.Add(Me.lblMonth)
        Me.grpMonthYear.Controls.Add(Me.cboMonth)
        Me.grpMonthYear.Controls.Add(Me.lblYear)
        Me.grpMonthYear.Controls.Add(Me.nudYear)
        Me.grpMonthYear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMonthYear.Location = New System.Drawing.Point(8, 72)
        Me.grpMonthYear.Name = "grpMonthYear"
        Me.grpMonthYear.Size = New System.Drawing.Size(388, 45)
        Me.grpMonthYear.TabIndex = 1
        Me.grpMonthYear.TabStop = False
        '
        'frmReportDialogWithReportPeriodAgency
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(404, 382)
        Me.Controls.Add(Me.grpMonthYear)
        Me.Controls.Add(Me.grpAgency)
        Me.Controls.Add(Me.grpReportPeriod)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportDialogWithReportPeriodAgency"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmReportDialogWithReportPeriodAgency"
        Me.grpReportPeriod.ResumeLayout(False)
        Me.grpAgency.ResumeLayout(False)
        Me.grpReportBy.ResumeLayout(False)
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMonthYear.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
