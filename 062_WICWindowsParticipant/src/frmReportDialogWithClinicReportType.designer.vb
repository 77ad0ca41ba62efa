<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogWithClinicReportType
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
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents grpReportType As System.Windows.Forms.GroupBox
    Friend WithEvents radDetail As System.Windows.Forms.RadioButton
    Friend WithEvents radBoth As System.Windows.Forms.RadioButton
    Friend WithEvents radSummary As System.Windows.Forms.RadioButton
    Friend WithEvents ctlAvailableClinics As WIC.Windows.Common.ctlAvailableClinics
    Friend WithEvents ctlReportDestination As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  

    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cboMonth = New System.Windows.Forms.ComboBox()
        Me.nudYear = New System.Windows.Forms.NumericUpDown()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.lblMonth = New System.Windows.Forms.Label()
        Me.grpReportType = New System.Windows.Forms.GroupBox()
        Me.radBoth = New System.Windows.Forms.RadioButton()
        Me.radSummary = New System.Windows.Forms.RadioButton()
        Me.radDetail = New System.Windows.Forms.RadioButton()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ctlAvailableClinics = New WIC.Windows.Common.ctlAvailableClinics()
        Me.ctlReportDestination = New WIC.Windows.Common.ctlReportDestination()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpReportType.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Location = New System.Drawing.Point(47, 8)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(96, 21)
        Me.cboMonth.TabIndex = 2
        Me.cboMonth.Tag = "Month"
        '
        'nudYear
        '
        Me.nudYear.Location = New System.Drawing.Point(288, 9)
        Me.nudYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(80, 20)
        Me.nudYear.TabIndex = 4
        Me.nudYear.Tag = "Year"
        Me.nudYear.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'lblYear
        '
        Me.lblYear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblYear.Location = New System.Drawing.Point(250, 13)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(32, 16)
        Me.lblYear.TabIndex = 3
        Me.lblYear.Text = "Year"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblMonth
        '
        Me.lblMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMonth.Location = New System.Drawing.Point(9, 13)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(32, 16)
        Me.lblMonth.TabIndex = 1
        Me.lblMonth.Text = "Month"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'grpReportType
        '
        Me.grpReportType.Controls.Add(Me.radBoth)
        Me.grpReportType.Controls.Add(Me.radSummary)
        Me.grpReportType.Controls.Add(Me.radDetail)
        Me.grpReportType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportType.Location = New System.Drawing.Point(16, 240)
        Me.grpReportType.Name = "grpReportType"
        Me.grpReportType.Size = New System.Drawing.Size(376, 66)
        Me.grpReportType.TabIndex = 5
        Me.grpReportType.TabStop = False
        Me.grpReportType.Text = "Report Type"
        '
        'radBoth
        '
        Me.radBoth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radBoth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radBoth.Location = New System.Drawing.Point(304, 24)
        Me.radBoth.Name = "radBoth"
        Me.radBoth.Size = New System.Drawing.Size(48, 24)
        Me.radBoth.TabIndex = 2
        Me.radBoth.Tag = "Both"
        Me.radBoth.Text = "Both"
        '
        'radSummary
        '
        Me.radSummary.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radSummary.Location = New System.Drawing.Point(168, 24)
        Me.radSummary.Name = "radSummary"
        Me.radSummary.Size = New System.Drawing.Size(72, 24)
        Me.radSummary.TabIndex = 1
        Me.radSummary.Tag = "Summary"
        Me.radSummary.Text = "Summary"
        '
        'radDetail
        '
        Me.radDetail.Checked = True
        Me.radDetail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radDetail.Location = New System.Drawing.Point(24, 24)
        Me.radDetail.Name = "radDetail"
        Me.radDetail.Size = New System.Drawing.Size(60, 24)
        Me.radDetail.TabIndex = 0
        Me.radDetail.TabStop = True
        Me.radDetail.Tag = "Detail"
        Me.radDetail.Text = "Detail"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(323, 390)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(242, 390)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'ctlAvailableClinics
        '
        Me.ctlAvailableClinics.Location = New System.Drawing.Point(5, 5)
        Me.ctlAvailableClinics.Name = "ctlAvailableClinics"
        Me.ctlAvailableClinics.Size = New System.Drawing.Size(400, 188)
        Me.ctlAvailableClinics.TabIndex = 0
        Me.ctlAvailableClinics.Tag = "Clinics"
        '
        'ctlReportDestination
        '
        Me.ctlReportDestination.Location = New System.Drawing.Point(5, 312)
        Me.ctlReportDestination.Name = "ctlReportDestination"
        Me.ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.ViewScreen
        Me.ctlReportDestination.Padding = New System.Windows.Forms.Padding(8)
        Me.ctlReportDestination.Size = New System.Drawing.Size(400, 72)
        Me.ctlReportDestination.TabIndex = 6
        Me.ctlReportDestination.Tag = "Report Destination"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblMonth)
        Me.GroupBox1.Controls.Add(Me.cboMonth)
        Me.GroupBox1.Controls.Add(Me.lblYear)
        Me.GroupBox1.Controls.Add(Me.nudYear)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 199)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(382, 35)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "GroupBox1"
        '
        'frmReportDialogWithClinicReportType
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(410, 430)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ctlReportDestination)
        Me.Controls.Add(Me.ctlAvailableClinics)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpReportType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportDialogWithClinicReportType"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmReportDialogWithClinicReportType"
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpReportType.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
