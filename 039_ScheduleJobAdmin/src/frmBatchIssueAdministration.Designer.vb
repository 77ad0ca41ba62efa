<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchIssueAdministration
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpBatchIssueAdminFunc = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lblWODMode = New System.Windows.Forms.Label
        Me.grpLogDateRange = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lblFrom = New System.Windows.Forms.Label
        Me.CtlDateRange = New WIC.Windows.Common.ctlDateRange
        Me.grpBatchIssueSetting = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lblErrorsValue = New System.Windows.Forms.Label
        Me.lblErrorsText = New System.Windows.Forms.Label
        Me.lblCompletedValue = New System.Windows.Forms.Label
        Me.lblCompletedText = New System.Windows.Forms.Label
        Me.lblStatusText = New System.Windows.Forms.Label
        Me.lblStatusValue = New System.Windows.Forms.Label
        Me.lblScheduledValue = New System.Windows.Forms.Label
        Me.lblScheduledText = New System.Windows.Forms.Label
        Me.rdoPurgeLog = New System.Windows.Forms.RadioButton
        Me.rdoViewLog = New System.Windows.Forms.RadioButton
        Me.rdoRemovefromSchedule = New System.Windows.Forms.RadioButton
        Me.rdoAddToSchedule = New System.Windows.Forms.RadioButton
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpBatchIssueAdminFunc.SuspendLayout()
        Me.grpLogDateRange.SuspendLayout()
        Me.grpBatchIssueSetting.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpBatchIssueAdminFunc
        '
        Me.grpBatchIssueAdminFunc.Controls.Add(Me.lblWODMode)
        Me.grpBatchIssueAdminFunc.Controls.Add(Me.grpLogDateRange)
        Me.grpBatchIssueAdminFunc.Controls.Add(Me.grpBatchIssueSetting)
        Me.grpBatchIssueAdminFunc.Controls.Add(Me.rdoPurgeLog)
        Me.grpBatchIssueAdminFunc.Controls.Add(Me.rdoViewLog)
        Me.grpBatchIssueAdminFunc.Controls.Add(Me.rdoRemovefromSchedule)
        Me.grpBatchIssueAdminFunc.Controls.Add(Me.rdoAddToSchedule)
        Me.grpBatchIssueAdminFunc.Controls.Add(Me.btnApply)
        Me.grpBatchIssueAdminFunc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpBatchIssueAdminFunc.Location = New System.Drawing.Point(8, 10)
        Me.grpBatchIssueAdminFunc.Name = "grpBatchIssueAdminFunc"
        Me.grpBatchIssueAdminFunc.Size = New System.Drawing.Size(648, 190)
        Me.grpBatchIssueAdminFunc.TabIndex = 0
        Me.grpBatchIssueAdminFunc.TabStop = False
        Me.grpBatchIssueAdminFunc.Text = "Batch Issue Resolution Administrative Functions"
        '
        'lblWODMode
        '
        Me.lblWODMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWODMode.Location = New System.Drawing.Point(16, 160)
        Me.lblWODMode.Name = "lblWODMode"
        Me.lblWODMode.Size = New System.Drawing.Size(384, 16)
        Me.lblWODMode.TabIndex = 6
        '
        'grpLogDateRange
        '
        Me.grpLogDateRange.Controls.Add(Me.lblFrom)
        Me.grpLogDateRange.Controls.Add(Me.CtlDateRange)
        Me.grpLogDateRange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpLogDateRange.Location = New System.Drawing.Point(159, 88)
        Me.grpLogDateRange.Name = "grpLogDateRange"
        Me.grpLogDateRange.Size = New System.Drawing.Size(272, 56)
        Me.grpLogDateRange.TabIndex = 4
        Me.grpLogDateRange.TabStop = False
        Me.grpLogDateRange.Text = "Log Date Range"
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(11, 27)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(37, 16)
        Me.lblFrom.TabIndex = 1
        Me.lblFrom.Text = "From"
        '
        'CtlDateRange
        '
        Me.CtlDateRange.EndDate = New Date(2005, 10, 3, 0, 0, 0, 0)
        Me.CtlDateRange.Location = New System.Drawing.Point(51, 24)
        Me.CtlDateRange.Name = "CtlDateRange"
        Me.CtlDateRange.Size = New System.Drawing.Size(213, 24)
        Me.CtlDateRange.StartDate = New Date(2005, 10, 1, 0, 0, 0, 0)
        Me.CtlDateRange.TabIndex = 0
        '
        'grpBatchIssueSetting
        '
        Me.grpBatchIssueSetting.Controls.Add(Me.lblErrorsValue)
        Me.grpBatchIssueSetting.Controls.Add(Me.lblErrorsText)
        Me.grpBatchIssueSetting.Controls.Add(Me.lblCompletedValue)
        Me.grpBatchIssueSetting.Controls.Add(Me.lblCompletedText)
        Me.grpBatchIssueSetting.Controls.Add(Me.lblStatusText)
        Me.grpBatchIssueSetting.Controls.Add(Me.lblStatusValue)
        Me.grpBatchIssueSetting.Controls.Add(Me.lblScheduledValue)
        Me.grpBatchIssueSetting.Controls.Add(Me.lblScheduledText)
        Me.grpBatchIssueSetting.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpBatchIssueSetting.Location = New System.Drawing.Point(439, 16)
        Me.grpBatchIssueSetting.Name = "grpBatchIssueSetting"
        Me.grpBatchIssueSetting.Size = New System.Drawing.Size(201, 120)
        Me.grpBatchIssueSetting.TabIndex = 5
        Me.grpBatchIssueSetting.TabStop = False
        Me.grpBatchIssueSetting.Text = "Batch Issue Resolution Settings"
        '
        'lblErrorsValue
        '
        Me.lblErrorsValue.Location = New System.Drawing.Point(88, 96)
        Me.lblErrorsValue.Name = "lblErrorsValue"
        Me.lblErrorsValue.Size = New System.Drawing.Size(96, 16)
        Me.lblErrorsValue.TabIndex = 7
        '
        'lblErrorsText
        '
        Me.lblErrorsText.Location = New System.Drawing.Point(16, 97)
        Me.lblErrorsText.Name = "lblErrorsText"
        Me.lblErrorsText.Size = New System.Drawing.Size(56, 16)
        Me.lblErrorsText.TabIndex = 6
        Me.lblErrorsText.Text = "Errors ="
        '
        'lblCompletedValue
        '
        Me.lblCompletedValue.Location = New System.Drawing.Point(88, 72)
        Me.lblCompletedValue.Name = "lblCompletedValue"
        Me.lblCompletedValue.Size = New System.Drawing.Size(96, 16)
        Me.lblCompletedValue.TabIndex = 5
        '
        'lblCompletedText
        '
        Me.lblCompletedText.Location = New System.Drawing.Point(16, 72)
        Me.lblCompletedText.Name = "lblCompletedText"
        Me.lblCompletedText.Size = New System.Drawing.Size(72, 16)
        Me.lblCompletedText.TabIndex = 4
        Me.lblCompletedText.Text = "Completed ="
        '
        'lblStatusText
        '
        Me.lblStatusText.Location = New System.Drawing.Point(96, 48)
        Me.lblStatusText.Name = "lblStatusText"
        Me.lblStatusText.Size = New System.Drawing.Size(88, 16)
        Me.lblStatusText.TabIndex = 3
        Me.lblStatusText.Text = "Status"
        '
        'lblStatusValue
        '
        Me.lblStatusValue.Location = New System.Drawing.Point(16, 48)
        Me.lblStatusValue.Name = "lblStatusValue"
        Me.lblStatusValue.Size = New System.Drawing.Size(72, 16)
        Me.lblStatusValue.TabIndex = 2
        '
        'lblScheduledValue
        '
        Me.lblScheduledValue.Location = New System.Drawing.Point(88, 24)
        Me.lblScheduledValue.Name = "lblScheduledValue"
        Me.lblScheduledValue.Size = New System.Drawing.Size(96, 16)
        Me.lblScheduledValue.TabIndex = 1
        '
        'lblScheduledText
        '
        Me.lblScheduledText.Location = New System.Drawing.Point(16, 22)
        Me.lblScheduledText.Name = "lblScheduledText"
        Me.lblScheduledText.Size = New System.Drawing.Size(72, 16)
        Me.lblScheduledText.TabIndex = 0
        Me.lblScheduledText.Text = "Scheduled = "
        '
        'rdoPurgeLog
        '
        Me.rdoPurgeLog.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoPurgeLog.Location = New System.Drawing.Point(15, 120)
        Me.rdoPurgeLog.Name = "rdoPurgeLog"
        Me.rdoPurgeLog.Size = New System.Drawing.Size(80, 24)
        Me.rdoPurgeLog.TabIndex = 3
        Me.rdoPurgeLog.Text = "Purge Log"
        '
        'rdoViewLog
        '
        Me.rdoViewLog.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoViewLog.Location = New System.Drawing.Point(15, 88)
        Me.rdoViewLog.Name = "rdoViewLog"
        Me.rdoViewLog.Size = New System.Drawing.Size(80, 24)
        Me.rdoViewLog.TabIndex = 2
        Me.rdoViewLog.Text = "View Log"
        '
        'rdoRemovefromSchedule
        '
        Me.rdoRemovefromSchedule.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoRemovefromSchedule.Location = New System.Drawing.Point(15, 56)
        Me.rdoRemovefromSchedule.Name = "rdoRemovefromSchedule"
        Me.rdoRemovefromSchedule.Size = New System.Drawing.Size(256, 24)
        Me.rdoRemovefromSchedule.TabIndex = 1
        Me.rdoRemovefromSchedule.Text = "Remove from Schedule"
        '
        'rdoAddToSchedule
        '
        Me.rdoAddToSchedule.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoAddToSchedule.Location = New System.Drawing.Point(15, 24)
        Me.rdoAddToSchedule.Name = "rdoAddToSchedule"
        Me.rdoAddToSchedule.Size = New System.Drawing.Size(256, 24)
        Me.rdoAddToSchedule.TabIndex = 0
        Me.rdoAddToSchedule.Text = "Add to Schedule"
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(552, 152)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(88, 24)
        Me.btnApply.TabIndex = 5
        Me.btnApply.Text = "&Apply"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(560, 208)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(88, 24)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'frmBatchIssueAdministration
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(666, 240)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpBatchIssueAdminFunc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "JobAdmn\End_of_Day_Administration_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBatchIssueAdministration"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = FormTitle
        Me.grpBatchIssueAdminFunc.ResumeLayout(False)
        Me.grpLogDateRange.ResumeLayout(False)
        Me.grpBatchIssueSetting.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpLogDateRange As WIC.Windows.Common.GroupBox
    Friend WithEvents rdoPurgeLog As System.Windows.Forms.RadioButton
    Friend WithEvents rdoViewLog As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRemovefromSchedule As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAddToSchedule As System.Windows.Forms.RadioButton
    Friend WithEvents CtlDateRange As WIC.Windows.Common.ctlDateRange
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents grpBatchIssueSetting As WIC.Windows.Common.GroupBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents lblScheduledText As System.Windows.Forms.Label
    Friend WithEvents lblScheduledValue As System.Windows.Forms.Label
    Friend WithEvents lblStatusValue As System.Windows.Forms.Label
    Friend WithEvents lblStatusText As System.Windows.Forms.Label
    Friend WithEvents lblCompletedText As System.Windows.Forms.Label
    Friend WithEvents lblCompletedValue As System.Windows.Forms.Label
    Friend WithEvents lblErrorsText As System.Windows.Forms.Label
    Friend WithEvents lblErrorsValue As System.Windows.Forms.Label
    Friend WithEvents grpBatchIssueAdminFunc As WIC.Windows.Common.GroupBox
    Friend WithEvents lblWODMode As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
