<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogWithGranteeAgencyClinic
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblYear = New System.Windows.Forms.Label
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.lblMonth = New System.Windows.Forms.Label
        Me.nudYear = New System.Windows.Forms.NumericUpDown
        Me.grpReportBy = New System.Windows.Forms.GroupBox
        Me.radALL = New System.Windows.Forms.RadioButton
        Me.radState = New System.Windows.Forms.RadioButton
        Me.radGrantee = New System.Windows.Forms.RadioButton
        Me.radAgency = New System.Windows.Forms.RadioButton
        Me.radClinic = New System.Windows.Forms.RadioButton
        Me.lblGrantee = New System.Windows.Forms.Label
        Me.cboGrantee = New System.Windows.Forms.ComboBox
        Me.cboAgency = New System.Windows.Forms.ComboBox
        Me.lblAgency = New System.Windows.Forms.Label
        Me.cboClinic = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.CtlReportDestination1 = New WIC.Windows.Common.ctlReportDestinationWithExcel
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpReportBy.SuspendLayout()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(18, 10)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(88, 20)
        Me.lblYear.TabIndex = 0
        Me.lblYear.Text = "Year"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMonth
        '
        Me.cboMonth.FormattingEnabled = True
        Me.cboMonth.Location = New System.Drawing.Point(287, 10)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(89, 21)
        Me.cboMonth.TabIndex = 1
        Me.cboMonth.Tag = "Month"
        '
        'lblMonth
        '
        Me.lblMonth.Location = New System.Drawing.Point(240, 10)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(41, 20)
        Me.lblMonth.TabIndex = 2
        Me.lblMonth.Text = "Month"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudYear
        '
        Me.nudYear.Location = New System.Drawing.Point(112, 10)
        Me.nudYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(69, 20)
        Me.nudYear.TabIndex = 0
        Me.nudYear.Tag = "Year"
        Me.nudYear.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'grpReportBy
        '
        Me.grpReportBy.Controls.Add(Me.radALL)
        Me.grpReportBy.Controls.Add(Me.radState)
        Me.grpReportBy.Controls.Add(Me.radGrantee)
        Me.grpReportBy.Controls.Add(Me.radAgency)
        Me.grpReportBy.Controls.Add(Me.radClinic)
        Me.grpReportBy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportBy.Location = New System.Drawing.Point(12, 37)
        Me.grpReportBy.Name = "grpReportBy"
        Me.grpReportBy.Size = New System.Drawing.Size(424, 64)
        Me.grpReportBy.TabIndex = 2
        Me.grpReportBy.TabStop = False
        Me.grpReportBy.Text = "Report By"
        '
        'radALL
        '
        Me.radALL.AutoSize = True
        Me.radALL.Location = New System.Drawing.Point(361, 28)
        Me.radALL.Name = "radALL"
        Me.radALL.Size = New System.Drawing.Size(36, 17)
        Me.radALL.TabIndex = 4
        Me.radALL.TabStop = True
        Me.radALL.Text = "All"
        Me.radALL.UseVisualStyleBackColor = True
        '
        'radState
        '
        Me.radState.AutoSize = True
        Me.radState.Location = New System.Drawing.Point(282, 28)
        Me.radState.Name = "radState"
        Me.radState.Size = New System.Drawing.Size(50, 17)
        Me.radState.TabIndex = 3
        Me.radState.TabStop = True
        Me.radState.Text = "State"
        Me.radState.UseVisualStyleBackColor = True
        '
        'radGrantee
        '
        Me.radGrantee.AutoSize = True
        Me.radGrantee.Location = New System.Drawing.Point(188, 28)
        Me.radGrantee.Name = "radGrantee"
        Me.radGrantee.Size = New System.Drawing.Size(63, 17)
        Me.radGrantee.TabIndex = 2
        Me.radGrantee.TabStop = True
        Me.radGrantee.Text = "Grantee"
        Me.radGrantee.UseVisualStyleBackColor = True
        '
        'radAgency
        '
        Me.radAgency.AutoSize = True
        Me.radAgency.Location = New System.Drawing.Point(103, 28)
        Me.radAgency.Name = "radAgency"
        Me.radAgency.Size = New System.Drawing.Size(61, 17)
        Me.radAgency.TabIndex = 1
        Me.radAgency.TabStop = True
        Me.radAgency.Text = "Agency"
        Me.radAgency.UseVisualStyleBackColor = True
        '
        'radClinic
        '
        Me.radClinic.AutoSize = True
        Me.radClinic.Location = New System.Drawing.Point(21, 26)
        Me.radClinic.Name = "radClinic"
        Me.radClinic.Size = New System.Drawing.Size(50, 17)
        Me.radClinic.TabIndex = 0
        Me.radClinic.TabStop = True
        Me.radClinic.Text = "Clinic"
        Me.radClinic.UseVisualStyleBackColor = True
        '
        'lblGrantee
        '
        Me.lblGrantee.Location = New System.Drawing.Point(12, 112)
        Me.lblGrantee.Name = "lblGrantee"
        Me.lblGrantee.Size = New System.Drawing.Size(58, 21)
        Me.lblGrantee.TabIndex = 5
        Me.lblGrantee.Text = "Grantee"
        Me.lblGrantee.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGrantee
        '
        Me.cboGrantee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGrantee.FormattingEnabled = True
        Me.cboGrantee.Location = New System.Drawing.Point(75, 112)
        Me.cboGrantee.Name = "cboGrantee"
        Me.cboGrantee.Size = New System.Drawing.Size(361, 21)
        Me.cboGrantee.TabIndex = 3
        Me.cboGrantee.Tag = "Grantee"
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.FormattingEnabled = True
        Me.cboAgency.Location = New System.Drawing.Point(75, 142)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(361, 21)
        Me.cboAgency.TabIndex = 4
        Me.cboAgency.Tag = "Agency"
        '
        'lblAgency
        '
        Me.lblAgency.Location = New System.Drawing.Point(12, 142)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(58, 21)
        Me.lblAgency.TabIndex = 7
        Me.lblAgency.Text = "Agency"
        Me.lblAgency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboClinic
        '
        Me.cboClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClinic.FormattingEnabled = True
        Me.cboClinic.Location = New System.Drawing.Point(75, 173)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(361, 21)
        Me.cboClinic.TabIndex = 5
        Me.cboClinic.Tag = "Clinic"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(15, 173)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 21)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Clinic"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(278, 305)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 7
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(362, 305)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'CtlReportDestination1
        '
        Me.CtlReportDestination1.Location = New System.Drawing.Point(12, 202)
        Me.CtlReportDestination1.Name = "CtlReportDestination1"
        Me.CtlReportDestination1.OutputDestination = WIC.Reporting.OutputDestination.Printer
        Me.CtlReportDestination1.Size = New System.Drawing.Size(425, 93)
        Me.CtlReportDestination1.TabIndex = 6
        '
        'frmReportDialogWithGranteeAgencyClinic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(447, 339)
        Me.Controls.Add(Me.CtlReportDestination1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.cboClinic)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboAgency)
        Me.Controls.Add(Me.lblAgency)
        Me.Controls.Add(Me.cboGrantee)
        Me.Controls.Add(Me.lblGrantee)
        Me.Controls.Add(Me.grpReportBy)
        Me.Controls.Add(Me.nudYear)
        Me.Controls.Add(Me.lblMonth)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.lblYear)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportDialogWithGranteeAgencyClinic"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmReportDialogWithGranteeAgencyClinic"
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpReportBy.ResumeLayout(False)
        Me.grpReportBy.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpReportBy As System.Windows.Forms.GroupBox
    Friend WithEvents radState As System.Windows.Forms.RadioButton
    Friend WithEvents radGrantee As System.Windows.Forms.RadioButton
    Friend WithEvents radAgency As System.Windows.Forms.RadioButton
    Friend WithEvents radClinic As System.Windows.Forms.RadioButton
    Friend WithEvents lblGrantee As System.Windows.Forms.Label
    Friend WithEvents cboGrantee As System.Windows.Forms.ComboBox
    Friend WithEvents cboAgency As System.Windows.Forms.ComboBox
    Friend WithEvents lblAgency As System.Windows.Forms.Label
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents radALL As System.Windows.Forms.RadioButton
    Friend WithEvents CtlReportDestination1 As WIC.Windows.Common.ctlReportDestinationWithExcel
End Class
