<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerateUnduplicatedReportedParticipationReportDialog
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.nudYear = New System.Windows.Forms.NumericUpDown
        Me.lblYear = New System.Windows.Forms.Label
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.lblMonth = New System.Windows.Forms.Label
        Me.cboGrantee = New System.Windows.Forms.ComboBox
        Me.lblGrantee = New System.Windows.Forms.Label
        Me.CtlReportDestination1 = New WIC.Windows.Common.ctlReportDestinationWithExcel
        Me.grpReportDestination = New WIC.Windows.Common.GroupBox(Me.components)
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboAgency = New System.Windows.Forms.ComboBox
        Me.lblAgency = New System.Windows.Forms.Label
        Me.lstClinic = New System.Windows.Forms.ListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optState = New System.Windows.Forms.RadioButton
        Me.optGrantee = New System.Windows.Forms.RadioButton
        Me.optAgency = New System.Windows.Forms.RadioButton
        Me.optClinic = New System.Windows.Forms.RadioButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CtlReportDestination1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'nudYear
        '
        Me.nudYear.Location = New System.Drawing.Point(335, 24)
        Me.nudYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1990, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(58, 20)
        Me.nudYear.TabIndex = 1
        Me.nudYear.Tag = "Year"
        Me.nudYear.Value = New Decimal(New Integer() {1990, 0, 0, 0})
        '
        'lblYear
        '
        Me.lblYear.AutoSize = True
        Me.lblYear.Location = New System.Drawing.Point(300, 26)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(29, 13)
        Me.lblYear.TabIndex = 6
        Me.lblYear.Text = "Year"
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboMonth.FormattingEnabled = True
        Me.cboMonth.Location = New System.Drawing.Point(69, 24)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(121, 21)
        Me.cboMonth.TabIndex = 0
        Me.cboMonth.Tag = "Month"
        '
        'lblMonth
        '
        Me.lblMonth.AutoSize = True
        Me.lblMonth.Location = New System.Drawing.Point(26, 26)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(37, 13)
        Me.lblMonth.TabIndex = 4
        Me.lblMonth.Text = "Month"
        '
        'cboGrantee
        '
        Me.cboGrantee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGrantee.FormattingEnabled = True
        Me.cboGrantee.Location = New System.Drawing.Point(111, 122)
        Me.cboGrantee.Name = "cboGrantee"
        Me.cboGrantee.Size = New System.Drawing.Size(346, 21)
        Me.cboGrantee.Sorted = True
        Me.cboGrantee.TabIndex = 7
        Me.cboGrantee.Tag = "Grantee"
        '
        'lblGrantee
        '
        Me.lblGrantee.Location = New System.Drawing.Point(5, 125)
        Me.lblGrantee.Name = "lblGrantee"
        Me.lblGrantee.Size = New System.Drawing.Size(106, 28)
        Me.lblGrantee.TabIndex = 14
        Me.lblGrantee.Text = "Grantee"
        Me.lblGrantee.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CtlReportDestination1
        '
        Me.CtlReportDestination1.Controls.Add(Me.grpReportDestination)
        Me.CtlReportDestination1.grpReportDestination = Me.grpReportDestination
        Me.CtlReportDestination1.Location = New System.Drawing.Point(40, 288)
        Me.CtlReportDestination1.Name = "CtlReportDestination1"
        Me.CtlReportDestination1.OutputDestination = WIC.Reporting.OutputDestination.Viewer
        Me.CtlReportDestination1.Size = New System.Drawing.Size(417, 89)
        Me.CtlReportDestination1.TabIndex = 11
        '
        'grpReportDestination
        '
        Me.grpReportDestination.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpReportDestination.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportDestination.Location = New System.Drawing.Point(0, 0)
        Me.grpReportDestination.Name = "grpReportDestination"
        Me.grpReportDestination.Size = New System.Drawing.Size(417, 89)
        Me.grpReportDestination.TabIndex = 10
        Me.grpReportDestination.TabStop = False
        Me.grpReportDestination.Text = "Report Destination"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(385, 397)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(74, 24)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(283, 397)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(74, 24)
        Me.btnOk.TabIndex = 11
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(25, 198)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 23)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Clinic(s)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.FormattingEnabled = True
        Me.cboAgency.Location = New System.Drawing.Point(111, 161)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(346, 21)
        Me.cboAgency.Sorted = True
        Me.cboAgency.TabIndex = 8
        Me.cboAgency.Tag = "Agency"
        '
        'lblAgency
        '
        Me.lblAgency.Location = New System.Drawing.Point(22, 161)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(89, 23)
        Me.lblAgency.TabIndex = 17
        Me.lblAgency.Text = "Agency"
        Me.lblAgency.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lstClinic
        '
        Me.lstClinic.FormattingEnabled = True
        Me.lstClinic.Location = New System.Drawing.Point(111, 198)
        Me.lstClinic.Name = "lstClinic"
        Me.lstClinic.Size = New System.Drawing.Size(346, 69)
        Me.lstClinic.TabIndex = 9
        Me.lstClinic.Tag = "Clinics"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optState)
        Me.GroupBox1.Controls.Add(Me.optGrantee)
        Me.GroupBox1.Controls.Add(Me.optAgency)
        Me.GroupBox1.Controls.Add(Me.optClinic)
        Me.GroupBox1.Location = New System.Drawing.Point(40, 58)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(419, 50)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Report By"
        '
        'optState
        '
        Me.optState.AutoSize = True
        Me.optState.Location = New System.Drawing.Point(355, 21)
        Me.optState.Name = "optState"
        Me.optState.Size = New System.Drawing.Size(50, 17)
        Me.optState.TabIndex = 6
        Me.optState.Text = "State"
        Me.optState.UseVisualStyleBackColor = True
        '
        'optGrantee
        '
        Me.optGrantee.AutoSize = True
        Me.optGrantee.Location = New System.Drawing.Point(239, 21)
        Me.optGrantee.Name = "optGrantee"
        Me.optGrantee.Size = New System.Drawing.Size(63, 17)
        Me.optGrantee.TabIndex = 5
        Me.optGrantee.Text = "Grantee"
        Me.optGrantee.UseVisualStyleBackColor = True
        '
        'optAgency
        '
        Me.optAgency.AutoSize = True
        Me.optAgency.Location = New System.Drawing.Point(125, 21)
        Me.optAgency.Name = "optAgency"
        Me.optAgency.Size = New System.Drawing.Size(61, 17)
        Me.optAgency.TabIndex = 4
        Me.optAgency.Text = "Agency"
        Me.optAgency.UseVisualStyleBackColor = True
        '
        'optClinic
        '
        Me.optClinic.AutoSize = True
        Me.optClinic.Checked = True
        Me.optClinic.Location = New System.Drawing.Point(22, 21)
        Me.optClinic.Name = "optClinic"
        Me.optClinic.Size = New System.Drawing.Size(50, 17)
        Me.optClinic.TabIndex = 3
        Me.optClinic.TabStop = True
        Me.optClinic.Text = "Clinic"
        Me.optClinic.UseVisualStyleBackColor = True
        '
        'frmGenerateUnduplicatedReportedParticipationReportDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 440)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lstClinic)
        Me.Controls.Add(Me.CtlReportDestination1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboAgency)
        Me.Controls.Add(Me.lblAgency)
        Me.Controls.Add(Me.cboGrantee)
        Me.Controls.Add(Me.lblGrantee)
        Me.Controls.Add(Me.nudYear)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.lblMonth)
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Name = "frmGenerateUnduplicatedReportedParticipationReportDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Unduplicated Reported Participation - BF Amt and Ethnicity / Race (Cale" & _
            "ndar Year) Report"
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CtlReportDestination1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents cboGrantee As System.Windows.Forms.ComboBox
    Friend WithEvents lblGrantee As System.Windows.Forms.Label
    Friend WithEvents CtlReportDestination1 As WIC.Windows.Common.ctlReportDestinationWithExcel
    Friend WithEvents grpReportDestination As WIC.Windows.Common.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboAgency As System.Windows.Forms.ComboBox
    Friend WithEvents lblAgency As System.Windows.Forms.Label
    Friend WithEvents lstClinic As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optState As System.Windows.Forms.RadioButton
    Friend WithEvents optGrantee As System.Windows.Forms.RadioButton
    Friend WithEvents optAgency As System.Windows.Forms.RadioButton
    Friend WithEvents optClinic As System.Windows.Forms.RadioButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
