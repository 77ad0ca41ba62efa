Partial Class frmEOMAdministration
    Inherits DRALENIA.BPDS.Windows.Forms.Form

  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  Private components As System.ComponentModel.IContainer

Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
Friend WithEvents grpWICEndOfMonthAdminFunc As WIC.Windows.Common.GroupBox
Friend WithEvents grpSchedule As WIC.Windows.Common.GroupBox
Friend WithEvents txtWICPaidTotal As WIC.Windows.Common.UltraMaskedEditControl
Friend WithEvents lblWICPaidTotal As System.Windows.Forms.Label
Friend WithEvents radAddToSchedule As System.Windows.Forms.RadioButton
Friend WithEvents radRemovefromSchedule As System.Windows.Forms.RadioButton
Friend WithEvents radPurgeLog As System.Windows.Forms.RadioButton
Friend WithEvents radViewLog As System.Windows.Forms.RadioButton
Friend WithEvents grpLogDateRange As WIC.Windows.Common.GroupBox
Friend WithEvents lblFrom As System.Windows.Forms.Label
Friend WithEvents CtlDateRange As WIC.Windows.Common.ctlDateRange
Friend WithEvents grpEndOfMonthSetting As WIC.Windows.Common.GroupBox
Friend WithEvents lblErrorsText As System.Windows.Forms.Label
Friend WithEvents lblCompletedText As System.Windows.Forms.Label
Friend WithEvents lblStatusValue As System.Windows.Forms.Label
Friend WithEvents lblScheduledText As System.Windows.Forms.Label
Friend WithEvents lblErrorsValue As System.Windows.Forms.Label
Friend WithEvents lblCompletedValue As System.Windows.Forms.Label
Friend WithEvents lblScheduledValue As System.Windows.Forms.Label
Friend WithEvents btnApply As System.Windows.Forms.Button
Friend WithEvents btnClose As System.Windows.Forms.Button
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
Me.grpWICEndOfMonthAdminFunc = New WIC.Windows.Common.GroupBox(Me.components)
Me.grpSchedule = New WIC.Windows.Common.GroupBox(Me.components)
Me.txtWICPaidTotal = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
Me.lblWICPaidTotal = New System.Windows.Forms.Label()
Me.radAddToSchedule = New System.Windows.Forms.RadioButton()
Me.radRemovefromSchedule = New System.Windows.Forms.RadioButton()
Me.radPurgeLog = New System.Windows.Forms.RadioButton()
Me.grpLogDateRange = New WIC.Windows.Common.GroupBox(Me.components)
Me.lblFrom = New System.Windows.Forms.Label()
Me.CtlDateRange = New WIC.Windows.Common.ctlDateRange()
Me.radViewLog = New System.Windows.Forms.RadioButton()
Me.grpEndOfMonthSetting = New WIC.Windows.Common.GroupBox(Me.components)
Me.lblErrorsText = New System.Windows.Forms.Label()
Me.lblCompletedText = New System.Windows.Forms.Label()
Me.lblStatusValue = New System.Windows.Forms.Label()
Me.lblScheduledText = New System.Windows.Forms.Label()
Me.lblErrorsValue = New System.Windows.Forms.Label()
Me.lblCompletedValue = New System.Windows.Forms.Label()
Me.lblScheduledValue = New System.Windows.Forms.Label()
Me.btnApply = New System.Windows.Forms.Button()
Me.btnClose = New System.Windows.Forms.Button()
Me.grpWICEndOfMonthAdminFunc.SuspendLayout()
Me.grpSchedule.SuspendLayout()
Me.grpLogDateRange.SuspendLayout()
Me.grpEndOfMonthSetting.SuspendLayout()
Me.SuspendLayout()
'
'grpWICEndOfMonthAdminFunc
'
Me.grpWICEndOfMonthAdminFunc.Controls.Add(Me.grpSchedule)
Me.grpWICEndOfMonthAdminFunc.Controls.Add(Me.grpEndOfMonthSetting)
Me.grpWICEndOfMonthAdminFunc.Controls.Add(Me.btnApply)
Me.grpWICEndOfMonthAdminFunc.FlatStyle = System.Windows.Forms.FlatStyle.System
Me.grpWICEndOfMonthAdminFunc.Location = New System.Drawing.Point(9, 7)
Me.grpWICEndOfMonthAdminFunc.Name = "grpWICEndOfMonthAdminFunc"
Me.grpWICEndOfMonthAdminFunc.Size = New System.Drawing.Size(648, 214)
Me.grpWICEndOfMonthAdminFunc.TabIndex = 15
Me.grpWICEndOfMonthAdminFunc.TabStop = False
Me.grpWICEndOfMonthAdminFunc.Text = "WIC End of Month Administrative Functions"
'
'grpSchedule
'
Me.grpSchedule.Controls.Add(Me.txtWICPaidTotal)
Me.grpSchedule.Controls.Add(Me.lblWICPaidTotal)
Me.grpSchedule.Controls.Add(Me.radAddToSchedule)
Me.grpSchedule.Controls.Add(Me.radRemovefromSchedule)
Me.grpSchedule.Controls.Add(Me.radPurgeLog)
Me.grpSchedule.Controls.Add(Me.grpLogDateRange)
Me.grpSchedule.Controls.Add(Me.radViewLog)
Me.grpSchedule.FlatStyle = System.Windows.Forms.FlatStyle.System
Me.grpSchedule.Location = New System.Drawing.Point(8, 16)
Me.grpSchedule.Name = "grpSchedule"
Me.grpSchedule.Size = New System.Drawing.Size(414, 184)
Me.grpSchedule.TabIndex = 0
Me.grpSchedule.TabStop = False
'
'txtWICPaidTotal
'
Appearance2.ForeColor = System.Drawing.SystemColors.WindowText
Appearance2.ForeColorDisabled = System.Drawing.SystemColors.GrayText
Me.txtWICPaidTotal.Appearance = Appearance2
Me.txtWICPaidTotal.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Currency
Me.txtWICPaidTotal.InputMask = "$9999999999.99"
Me.txtWICPaidTotal.Location = New System.Drawing.Point(248, 24)
Me.txtWICPaidTotal.Name = "txtWICPaidTotal"
Me.txtWICPaidTotal.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
Me.txtWICPaidTotal.Size = New System.Drawing.Size(136, 20)
Me.txtWICPaidTotal.TabIndex = 4
Me.txtWICPaidTotal.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
Me.txtWICPaidTotal.Tag = "WIC Paid Total"
Me.txtWICPaidTotal.Text = "$."
'
'lblWICPaidTotal
'
Me.lblWICPaidTotal.Location = New System.Drawing.Point(160, 16)
Me.lblWICPaidTotal.Name = "lblWICPaidTotal"
Me.lblWICPaidTotal.Size = New System.Drawing.Size(80, 32)
Me.lblWICPaidTotal.TabIndex = 3
Me.lblWICPaidTotal.Text = "WIC Paid Total"
Me.lblWICPaidTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'radAddToSchedule
'
Me.radAddToSchedule.Checked = True
Me.radAddToSchedule.FlatStyle = System.Windows.Forms.FlatStyle.System
Me.radAddToSchedule.Location = New System.Drawing.Point(8, 8)
Me.radAddToSchedule.Name = "radAddToSchedule"
Me.radAddToSchedule.Size = New System.Drawing.Size(256, 24)
Me.radAddToSchedule.TabIndex = 1
Me.radAddToSchedule.TabStop = True
Me.radAddToSchedule.Text = "Add to Schedule"
'
'radRemovefromSchedule
'
Me.radRemovefromSchedule.FlatStyle = System.Windows.Forms.FlatStyle.System
Me.radRemovefromSchedule.Location = New System.Drawing.Point(8, 40)
Me.radRemovefromSchedule.Name = "radRemovefromSchedule"
Me.radRemovefromSchedule.Size = New System.Drawing.Size(137, 24)
Me.radRemovefromSchedule.TabIndex = 2
Me.radRemovefromSchedule.Text = "Remove from Schedule"
'
'radPurgeLog
'
Me.radPurgeLog.FlatStyle = System.Windows.Forms.FlatStyle.System
Me.radPurgeLog.Location = New System.Drawing.Point(8, 144)
Me.radPurgeLog.Name = "radPurgeLog"
Me.radPurgeLog.Size = New System.Drawing.Size(80, 24)
Me.radPurgeLog.TabIndex = 7
Me.radPurgeLog.Text = "Purge Log"
'
'grpLogDateRange
'
Me.grpLogDateRange.Controls.Add(Me.lblFrom)
Me.grpLogDateRange.Controls.Add(Me.CtlDateRange)
Me.grpLogDateRange.FlatStyle = System.Windows.Forms.FlatStyle.System
Me.grpLogDateRange.Location = New System.Drawing.Point(96, 104)
Me.grpLogDateRange.Name = "grpLogDateRange"
Me.grpLogDateRange.Size = New System.Drawing.Size(272, 64)
Me.grpLogDateRange.TabIndex = 8
Me.grpLogDateRange.TabStop = False
Me.grpLogDateRange.Text = "Log Date Range"
'
'lblFrom
'
Me.lblFrom.Location = New System.Drawing.Point(11, 27)
Me.lblFrom.Name = "lblFrom"
Me.lblFrom.Size = New System.Drawing.Size(37, 16)
Me.lblFrom.TabIndex = 9
Me.lblFrom.Text = "From"
'
'CtlDateRange
'
Me.CtlDateRange.EndDate = New Date(2005, 10, 3, 0, 0, 0, 0)
Me.CtlDateRange.Location = New System.Drawing.Point(51, 24)
Me.CtlDateRange.Name = "CtlDateRange"
Me.CtlDateRange.Size = New System.Drawing.Size(213, 24)
Me.CtlDateRange.StartDate = New Date(2005, 10, 1, 0, 0, 0, 0)
Me.CtlDateRange.TabIndex = 10
'
'radViewLog
'
Me.radViewLog.FlatStyle = System.Windows.Forms.FlatStyle.System
Me.radViewLog.Location = New System.Drawing.Point(8, 104)
Me.radViewLog.Name = "radViewLog"
Me.radViewLog.Size = New System.Drawing.Size(80, 24)
Me.radViewLog.TabIndex = 6
Me.radViewLog.Text = "View Log"
'
'grpEndOfMonthSetting
'
Me.grpEndOfMonthSetting.Controls.Add(Me.lblErrorsText)
Me.grpEndOfMonthSetting.Controls.Add(Me.lblCompletedText)
Me.grpEndOfMonthSetting.Controls.Add(Me.lblStatusValue)
Me.grpEndOfMonthSetting.Controls.Add(Me.lblScheduledText)
Me.grpEndOfMonthSetting.Controls.Add(Me.lblErrorsValue)
Me.grpEndOfMonthSetting.Controls.Add(Me.lblCompletedValue)
Me.grpEndOfMonthSetting.Controls.Add(Me.lblScheduledValue)
Me.grpEndOfMonthSetting.FlatStyle = System.Windows.Forms.FlatStyle.System
Me.grpEndOfMonthSetting.Location = New System.Drawing.Point(432, 16)
Me.grpEndOfMonthSetting.Name = "grpEndOfMonthSetting"
Me.grpEndOfMonthSetting.Size = New System.Drawing.Size(201, 128)
Me.grpEndOfMonthSetting.TabIndex = 113
Me.grpEndOfMonthSetting.TabStop = False
Me.grpEndOfMonthSetting.Text = "End of Month Settings"
'
'lblErrorsText
'
Me.lblErrorsText.AutoSize = True
Me.lblErrorsText.ForeColor = System.Drawing.SystemColors.Highlight
Me.lblErrorsText.Location = New System.Drawing.Point(16, 96)
Me.lblErrorsText.Name = "lblErrorsText"
Me.lblErrorsText.Size = New System.Drawing.Size(43, 13)
Me.lblErrorsText.TabIndex = 16
Me.lblErrorsText.Text = "Errors ="
'
'lblCompletedText
'
Me.lblCompletedText.AutoSize = True
Me.lblCompletedText.ForeColor = System.Drawing.SystemColors.Highlight
Me.lblCompletedText.Location = New System.Drawing.Point(16, 72)
Me.lblCompletedText.Name = "lblCompletedText"
Me.lblCompletedText.Size = New System.Drawing.Size(66, 13)
Me.lblCompletedText.TabIndex = 15
Me.lblCompletedText.Text = "Completed ="
'
'lblStatusValue
'
Me.lblStatusValue.AutoSize = True
Me.lblStatusValue.Location = New System.Drawing.Point(16, 48)
Me.lblStatusValue.Name = "lblStatusValue"
Me.lblStatusValue.Size = New System.Drawing.Size(0, 13)
Me.lblStatusValue.TabIndex = 2
'
'lblScheduledText
'
Me.lblScheduledText.AutoSize = True
Me.lblScheduledText.ForeColor = System.Drawing.SystemColors.Highlight
Me.lblScheduledText.Location = New System.Drawing.Point(16, 24)
Me.lblScheduledText.Name = "lblScheduledText"
Me.lblScheduledText.Size = New System.Drawing.Size(70, 13)
Me.lblScheduledText.TabIndex = 14
Me.lblScheduledText.Text = "Scheduled = "
'
'lblErrorsValue
'
Me.lblErrorsValue.Location = New System.Drawing.Point(60, 96)
Me.lblErrorsValue.Name = "lblErrorsValue"
Me.lblErrorsValue.Size = New System.Drawing.Size(72, 16)
Me.lblErrorsValue.TabIndex = 7
'
'lblCompletedValue
'
Me.lblCompletedValue.Location = New System.Drawing.Point(88, 72)
Me.lblCompletedValue.Name = "lblCompletedValue"
Me.lblCompletedValue.Size = New System.Drawing.Size(72, 16)
Me.lblCompletedValue.TabIndex = 5
Me.lblCompletedValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'lblScheduledValue
'
Me.lblScheduledValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblScheduledValue.Location = New System.Drawing.Point(87, 24)
Me.lblScheduledValue.Name = "lblScheduledValue"
Me.lblScheduledValue.Size = New System.Drawing.Size(72, 16)
Me.lblScheduledValue.TabIndex = 1
'
'btnApply
'
Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
Me.btnApply.Location = New System.Drawing.Point(544, 168)
Me.btnApply.Name = "btnApply"
Me.btnApply.Size = New System.Drawing.Size(88, 24)
Me.btnApply.TabIndex = 11
Me.btnApply.Text = "&Apply"
'
'btnClose
'
Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
Me.btnClose.Location = New System.Drawing.Point(553, 229)
Me.btnClose.Name = "btnClose"
Me.btnClose.Size = New System.Drawing.Size(88, 24)
Me.btnClose.TabIndex = 16
Me.btnClose.Text = "Close"
'
'frmEOMAdministration
'
Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
Me.CancelButton = Me.btnClose
Me.ClientSize = New System.Drawing.Size(666, 261)
Me.Controls.Add(Me.grpWICEndOfMonthAdminFunc)
Me.Controls.Add(Me.btnClose)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
Me.HelpProvider1.SetHelpKeyword(Me, "JobAdmn\End_of_Month_Administration_SCREEN.htm")
Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "frmEOMAdministration"
Me.HelpProvider1.SetShowHelp(Me, True)
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "WIC End of Month Administration"
Me.grpWICEndOfMonthAdminFunc.ResumeLayout(False)
Me.grpSchedule.ResumeLayout(False)
Me.grpSchedule.PerformLayout()
Me.grpLogDateRange.ResumeLayout(False)
Me.grpEndOfMonthSetting.ResumeLayout(False)
Me.grpEndOfMonthSetting.PerformLayout()
Me.ResumeLayout(False)

End Sub

End Class
