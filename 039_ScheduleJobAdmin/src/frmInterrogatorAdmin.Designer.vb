<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInterrogatorAdmin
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
    Friend WithEvents grpWICEndOfDayAdminFunc As WIC.Windows.Common.GroupBox
    Friend WithEvents grpLogDateRange As WIC.Windows.Common.GroupBox
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents CtlDateRange As WIC.Windows.Common.ctlDateRange
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents rdoPurgeLog As System.Windows.Forms.RadioButton
    Friend WithEvents rdoViewLog As System.Windows.Forms.RadioButton
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpWICEndOfDayAdminFunc = New WIC.Windows.Common.GroupBox(Me.components)
        Me.grpLogDateRange = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lblFrom = New System.Windows.Forms.Label
        Me.CtlDateRange = New WIC.Windows.Common.ctlDateRange
        Me.rdoPurgeLog = New System.Windows.Forms.RadioButton
        Me.rdoViewLog = New System.Windows.Forms.RadioButton
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpWICEndOfDayAdminFunc.SuspendLayout()
        Me.grpLogDateRange.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpWICEndOfDayAdminFunc
        '
        Me.grpWICEndOfDayAdminFunc.Controls.Add(Me.grpLogDateRange)
        Me.grpWICEndOfDayAdminFunc.Controls.Add(Me.rdoPurgeLog)
        Me.grpWICEndOfDayAdminFunc.Controls.Add(Me.rdoViewLog)
        Me.grpWICEndOfDayAdminFunc.Controls.Add(Me.btnApply)
        Me.grpWICEndOfDayAdminFunc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpWICEndOfDayAdminFunc.Location = New System.Drawing.Point(12, 22)
        Me.grpWICEndOfDayAdminFunc.Name = "grpWICEndOfDayAdminFunc"
        Me.grpWICEndOfDayAdminFunc.Size = New System.Drawing.Size(453, 130)
        Me.grpWICEndOfDayAdminFunc.TabIndex = 0
        Me.grpWICEndOfDayAdminFunc.TabStop = False
        Me.grpWICEndOfDayAdminFunc.Text = "WIC End of Day Administrative Functions"
        '
        'grpLogDateRange
        '
        Me.grpLogDateRange.Controls.Add(Me.lblFrom)
        Me.grpLogDateRange.Controls.Add(Me.CtlDateRange)
        Me.grpLogDateRange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpLogDateRange.Location = New System.Drawing.Point(168, 24)
        Me.grpLogDateRange.Name = "grpLogDateRange"
        Me.grpLogDateRange.Size = New System.Drawing.Size(272, 56)
        Me.grpLogDateRange.TabIndex = 3
        Me.grpLogDateRange.TabStop = False
        Me.grpLogDateRange.Text = "Log Date Range"
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(11, 27)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(37, 16)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From"
        '
        'CtlDateRange
        '
        Me.CtlDateRange.EndDate = New Date(2005, 10, 3, 0, 0, 0, 0)
        Me.CtlDateRange.Location = New System.Drawing.Point(51, 24)
        Me.CtlDateRange.Name = "CtlDateRange"
        Me.CtlDateRange.Size = New System.Drawing.Size(213, 24)
        Me.CtlDateRange.StartDate = New Date(2005, 10, 1, 0, 0, 0, 0)
        Me.CtlDateRange.TabIndex = 1
        '
        'rdoPurgeLog
        '
        Me.rdoPurgeLog.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoPurgeLog.Location = New System.Drawing.Point(16, 56)
        Me.rdoPurgeLog.Name = "rdoPurgeLog"
        Me.rdoPurgeLog.Size = New System.Drawing.Size(80, 24)
        Me.rdoPurgeLog.TabIndex = 2
        Me.rdoPurgeLog.Text = "Purge Log"
        '
        'rdoViewLog
        '
        Me.rdoViewLog.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoViewLog.Location = New System.Drawing.Point(16, 24)
        Me.rdoViewLog.Name = "rdoViewLog"
        Me.rdoViewLog.Size = New System.Drawing.Size(80, 24)
        Me.rdoViewLog.TabIndex = 1
        Me.rdoViewLog.Text = "View Log"
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(352, 96)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(88, 24)
        Me.btnApply.TabIndex = 3
        Me.btnApply.Text = "&Apply"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(364, 160)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(88, 24)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'frmInterrogatorAdmin
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(472, 190)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpWICEndOfDayAdminFunc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "JobAdmn\Interrogator_Administration_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInterrogatorAdmin"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Interrogator Administration "
        Me.grpWICEndOfDayAdminFunc.ResumeLayout(False)
        Me.grpLogDateRange.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
