<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScheduledJobAdministration
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grpScheduleJobs As WIC.Windows.Common.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents rdoWicEndOfMonthAdmin As System.Windows.Forms.RadioButton
    Friend WithEvents rdoWICEndOfDayAdmin As System.Windows.Forms.RadioButton
    Friend WithEvents rdoInterrogatorAdmin As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFileManagement As System.Windows.Forms.RadioButton
    Friend WithEvents rdoBatchIssueResolutionAdmin As System.Windows.Forms.RadioButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grpScheduleJobs = New WIC.Windows.Common.GroupBox(Me.components)
        Me.rdoFileManagement = New System.Windows.Forms.RadioButton()
        Me.rdoInterrogatorAdmin = New System.Windows.Forms.RadioButton()
        Me.rdoWICEndOfDayAdmin = New System.Windows.Forms.RadioButton()
        Me.rdoWicEndOfMonthAdmin = New System.Windows.Forms.RadioButton()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.rdoBatchIssueResolutionAdmin = New System.Windows.Forms.RadioButton()
        Me.grpScheduleJobs.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpScheduleJobs
        '
        Me.grpScheduleJobs.Controls.Add(Me.rdoBatchIssueResolutionAdmin)
        Me.grpScheduleJobs.Controls.Add(Me.rdoFileManagement)
        Me.grpScheduleJobs.Controls.Add(Me.rdoInterrogatorAdmin)
        Me.grpScheduleJobs.Controls.Add(Me.rdoWICEndOfDayAdmin)
        Me.grpScheduleJobs.Controls.Add(Me.rdoWicEndOfMonthAdmin)
        Me.grpScheduleJobs.Controls.Add(Me.btnRun)
        Me.grpScheduleJobs.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpScheduleJobs.Location = New System.Drawing.Point(8, 8)
        Me.grpScheduleJobs.Name = "grpScheduleJobs"
        Me.grpScheduleJobs.Size = New System.Drawing.Size(336, 180)
        Me.grpScheduleJobs.TabIndex = 0
        Me.grpScheduleJobs.TabStop = False
        Me.grpScheduleJobs.Text = "Scheduled Jobs"
        '
        'rdoFileManagement
        '
        Me.rdoFileManagement.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoFileManagement.Location = New System.Drawing.Point(24, 120)
        Me.rdoFileManagement.Name = "rdoFileManagement"
        Me.rdoFileManagement.Size = New System.Drawing.Size(176, 24)
        Me.rdoFileManagement.TabIndex = 3
        Me.rdoFileManagement.Text = "File Management"
        '
        'rdoInterrogatorAdmin
        '
        Me.rdoInterrogatorAdmin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoInterrogatorAdmin.Location = New System.Drawing.Point(24, 88)
        Me.rdoInterrogatorAdmin.Name = "rdoInterrogatorAdmin"
        Me.rdoInterrogatorAdmin.Size = New System.Drawing.Size(256, 24)
        Me.rdoInterrogatorAdmin.TabIndex = 2
        Me.rdoInterrogatorAdmin.Text = "Interrogator Administration"
        '
        'rdoWICEndOfDayAdmin
        '
        Me.rdoWICEndOfDayAdmin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoWICEndOfDayAdmin.Location = New System.Drawing.Point(24, 56)
        Me.rdoWICEndOfDayAdmin.Name = "rdoWICEndOfDayAdmin"
        Me.rdoWICEndOfDayAdmin.Size = New System.Drawing.Size(256, 24)
        Me.rdoWICEndOfDayAdmin.TabIndex = 1
        Me.rdoWICEndOfDayAdmin.Text = "WIC End of Day Administration"
        '
        'rdoWicEndOfMonthAdmin
        '
        Me.rdoWicEndOfMonthAdmin.Checked = True
        Me.rdoWicEndOfMonthAdmin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoWicEndOfMonthAdmin.Location = New System.Drawing.Point(24, 24)
        Me.rdoWicEndOfMonthAdmin.Name = "rdoWicEndOfMonthAdmin"
        Me.rdoWicEndOfMonthAdmin.Size = New System.Drawing.Size(256, 24)
        Me.rdoWicEndOfMonthAdmin.TabIndex = 0
        Me.rdoWicEndOfMonthAdmin.TabStop = True
        Me.rdoWicEndOfMonthAdmin.Text = "WIC End of Month Administration"
        '
        'btnRun
        '
        Me.btnRun.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRun.Location = New System.Drawing.Point(240, 143)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(88, 24)
        Me.btnRun.TabIndex = 4
        Me.btnRun.Text = "&Run"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(248, 194)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(88, 24)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'HelpProvider1
        '
        '
        'rdoBatchIssueResolutionAdmin
        '
        Me.rdoBatchIssueResolutionAdmin.AutoSize = True
        Me.rdoBatchIssueResolutionAdmin.Location = New System.Drawing.Point(24, 150)
        Me.rdoBatchIssueResolutionAdmin.Name = "rdoBatchIssueResolutionAdmin"
        Me.rdoBatchIssueResolutionAdmin.Size = New System.Drawing.Size(202, 17)
        Me.rdoBatchIssueResolutionAdmin.TabIndex = 5
        Me.rdoBatchIssueResolutionAdmin.TabStop = True
        Me.rdoBatchIssueResolutionAdmin.Text = "Batch Issue Resolution Administration"
        Me.rdoBatchIssueResolutionAdmin.UseVisualStyleBackColor = True
        '
        'frmScheduledJobAdministration
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(354, 230)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpScheduleJobs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "JobAdmn\Scheduled_Job_Administration_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScheduledJobAdministration"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = FormTitle
        Me.grpScheduleJobs.ResumeLayout(False)
        Me.grpScheduleJobs.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
