Partial Class frmReportDialogOneMonthYearWithExcel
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
    Friend WithEvents CtlReportDestinationWithExcel1 As WIC.Windows.Common.ctlReportDestinationWithExcel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents radClinic As System.Windows.Forms.RadioButton
    Friend WithEvents radAgency As System.Windows.Forms.RadioButton
    Friend WithEvents radState As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboAgencies As System.Windows.Forms.ComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CtlReportDestinationWithExcel1 = New WIC.Windows.Common.ctlReportDestinationWithExcel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblYear = New System.Windows.Forms.Label
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.lblMonth = New System.Windows.Forms.Label
        Me.nudYear = New System.Windows.Forms.NumericUpDown
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.radState = New System.Windows.Forms.RadioButton
        Me.radAgency = New System.Windows.Forms.RadioButton
        Me.radClinic = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cboAgencies = New System.Windows.Forms.ComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cboClinic = New System.Windows.Forms.ComboBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'CtlReportDestinationWithExcel1
        '
        Me.CtlReportDestinationWithExcel1.Location = New System.Drawing.Point(16, 328)
        Me.CtlReportDestinationWithExcel1.Name = "CtlReportDestinationWithExcel1"
        Me.CtlReportDestinationWithExcel1.OutputDestination = WIC.Reporting.OutputDestination.ViewerTabWindow
        Me.CtlReportDestinationWithExcel1.Size = New System.Drawing.Size(368, 92)
        Me.CtlReportDestinationWithExcel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblYear)
        Me.GroupBox1.Controls.Add(Me.cboMonth)
        Me.GroupBox1.Controls.Add(Me.lblMonth)
        Me.GroupBox1.Controls.Add(Me.nudYear)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(376, 56)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Date Range"
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(216, 24)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(32, 16)
        Me.lblYear.TabIndex = 2
        Me.lblYear.Text = "Year"
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Location = New System.Drawing.Point(64, 24)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(121, 21)
        Me.cboMonth.TabIndex = 1
        Me.cboMonth.Tag = "Month"
        '
        'lblMonth
        '
        Me.lblMonth.Location = New System.Drawing.Point(16, 24)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(48, 23)
        Me.lblMonth.TabIndex = 0
        Me.lblMonth.Text = "Month"
        '
        'nudYear
        '
        Me.nudYear.Location = New System.Drawing.Point(256, 24)
        Me.nudYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(64, 20)
        Me.nudYear.TabIndex = 3
        Me.nudYear.Value = New Decimal(New Integer() {2009, 0, 0, 0})
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.radState)
        Me.GroupBox2.Controls.Add(Me.radAgency)
        Me.GroupBox2.Controls.Add(Me.radClinic)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(8, 80)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(376, 72)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Report by"
        '
        'radState
        '
        Me.radState.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radState.Location = New System.Drawing.Point(240, 24)
        Me.radState.Name = "radState"
        Me.radState.TabIndex = 2
        Me.radState.Text = "State"
        '
        'radAgency
        '
        Me.radAgency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radAgency.Location = New System.Drawing.Point(136, 24)
        Me.radAgency.Name = "radAgency"
        Me.radAgency.TabIndex = 1
        Me.radAgency.Text = "Agency"
        '
        'radClinic
        '
        Me.radClinic.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radClinic.Location = New System.Drawing.Point(24, 24)
        Me.radClinic.Name = "radClinic"
        Me.radClinic.TabIndex = 0
        Me.radClinic.Text = "Clinic"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cboAgencies)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(8, 168)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(376, 64)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Agency"
        '
        'cboAgencies
        '
        Me.cboAgencies.Location = New System.Drawing.Point(16, 24)
        Me.cboAgencies.Name = "cboAgencies"
        Me.cboAgencies.Size = New System.Drawing.Size(344, 21)
        Me.cboAgencies.TabIndex = 0
        Me.cboAgencies.Tag = "Agency"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cboClinic)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(8, 248)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(376, 64)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Clinic"
        '
        'cboClinic
        '
        Me.cboClinic.Location = New System.Drawing.Point(16, 24)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(344, 21)
        Me.cboClinic.TabIndex = 0
        Me.cboClinic.Tag = "Clinic"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(192, 440)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "Ok"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(309, 440)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'frmReportDialogOneMonthYearWithExcel
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(394, 472)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CtlReportDestinationWithExcel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportDialogOneMonthYearWithExcel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmReportDialogOneMonthYearWithExcel"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
