Partial Class frmViolationsandSanctions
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
    Public WithEvents grpCriteriontatus As System.Windows.Forms.GroupBox
    Friend WithEvents rbVenStatTerminated As System.Windows.Forms.RadioButton
    Friend WithEvents rbVenStatAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbVenStatEnrolled As System.Windows.Forms.RadioButton
    Public WithEvents grpRptBy As System.Windows.Forms.GroupBox
    Friend WithEvents lblCriterion As System.Windows.Forms.Label
    Friend WithEvents cboCriterion As System.Windows.Forms.ComboBox
    Public WithEvents grpCriterion As System.Windows.Forms.GroupBox
    Public WithEvents lstCriterion As System.Windows.Forms.ListBox
    Public WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestinationWithExcel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlDateRange As System.Windows.Forms.Panel
    Public WithEvents grpDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents uccFrom As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccTo As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lstCriterion = New System.Windows.Forms.ListBox
        Me.grpRptBy = New System.Windows.Forms.GroupBox
        Me.lblCriterion = New System.Windows.Forms.Label
        Me.cboCriterion = New System.Windows.Forms.ComboBox
        Me.grpCriterion = New System.Windows.Forms.GroupBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpCriteriontatus = New System.Windows.Forms.GroupBox
        Me.rbVenStatEnrolled = New System.Windows.Forms.RadioButton
        Me.rbVenStatTerminated = New System.Windows.Forms.RadioButton
        Me.rbVenStatAll = New System.Windows.Forms.RadioButton
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestinationWithExcel
        Me.pnlDateRange = New System.Windows.Forms.Panel
        Me.grpDateRange = New System.Windows.Forms.GroupBox
        Me.lblTo = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.uccFrom = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.uccTo = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.grpRptBy.SuspendLayout()
        Me.grpCriterion.SuspendLayout()
        Me.grpCriteriontatus.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.pnlDateRange.SuspendLayout()
        Me.grpDateRange.SuspendLayout()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstCriterion
        '
        Me.lstCriterion.FormattingEnabled = True
        Me.lstCriterion.Location = New System.Drawing.Point(10, 16)
        Me.lstCriterion.Name = "lstCriterion"
        Me.lstCriterion.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstCriterion.Size = New System.Drawing.Size(492, 212)
        Me.lstCriterion.TabIndex = 10
        Me.lstCriterion.Tag = ""
        '
        'grpRptBy
        '
        Me.grpRptBy.Controls.Add(Me.lblCriterion)
        Me.grpRptBy.Controls.Add(Me.cboCriterion)
        Me.grpRptBy.Controls.Add(Me.grpCriterion)
        Me.grpRptBy.Location = New System.Drawing.Point(12, 66)
        Me.grpRptBy.Name = "grpRptBy"
        Me.grpRptBy.Size = New System.Drawing.Size(533, 298)
        Me.grpRptBy.TabIndex = 5
        Me.grpRptBy.TabStop = False
        Me.grpRptBy.Text = "Report by"
        '
        'lblCriterion
        '
        Me.lblCriterion.AutoSize = True
        Me.lblCriterion.Location = New System.Drawing.Point(125, 22)
        Me.lblCriterion.Name = "lblCriterion"
        Me.lblCriterion.Size = New System.Drawing.Size(45, 13)
        Me.lblCriterion.TabIndex = 6
        Me.lblCriterion.Text = "Criterion"
        Me.lblCriterion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboCriterion
        '
        Me.cboCriterion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCriterion.FormattingEnabled = True
        Me.cboCriterion.Location = New System.Drawing.Point(176, 19)
        Me.cboCriterion.Name = "cboCriterion"
        Me.cboCriterion.Size = New System.Drawing.Size(206, 21)
        Me.cboCriterion.TabIndex = 7
        Me.cboCriterion.Tag = "Criteria"
        '
        'grpCriterion
        '
        Me.grpCriterion.Controls.Add(Me.lstCriterion)
        Me.grpCriterion.Location = New System.Drawing.Point(10, 46)
        Me.grpCriterion.Name = "grpCriterion"
        Me.grpCriterion.Size = New System.Drawing.Size(512, 240)
        Me.grpCriterion.TabIndex = 8
        Me.grpCriterion.TabStop = False
        Me.grpCriterion.Text = "<This label is updated to be equal to the selection in the Criterion drop-down l" & _
            "ist>"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(470, 93)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(380, 93)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 15
        Me.btnOK.Text = "OK"
        '
        'grpCriteriontatus
        '
        Me.grpCriteriontatus.Controls.Add(Me.rbVenStatEnrolled)
        Me.grpCriteriontatus.Controls.Add(Me.rbVenStatTerminated)
        Me.grpCriteriontatus.Controls.Add(Me.rbVenStatAll)
        Me.grpCriteriontatus.Location = New System.Drawing.Point(12, 7)
        Me.grpCriteriontatus.Name = "grpCriteriontatus"
        Me.grpCriteriontatus.Size = New System.Drawing.Size(533, 54)
        Me.grpCriteriontatus.TabIndex = 0
        Me.grpCriteriontatus.TabStop = False
        Me.grpCriteriontatus.Text = "Vendor Status"
        '
        'rbVenStatEnrolled
        '
        Me.rbVenStatEnrolled.AutoSize = True
        Me.rbVenStatEnrolled.Checked = True
        Me.rbVenStatEnrolled.Location = New System.Drawing.Point(59, 19)
        Me.rbVenStatEnrolled.Name = "rbVenStatEnrolled"
        Me.rbVenStatEnrolled.Size = New System.Drawing.Size(63, 17)
        Me.rbVenStatEnrolled.TabIndex = 2
        Me.rbVenStatEnrolled.TabStop = True
        Me.rbVenStatEnrolled.Text = "Enrolled"
        Me.rbVenStatEnrolled.UseVisualStyleBackColor = True
        '
        'rbVenStatTerminated
        '
        Me.rbVenStatTerminated.AutoSize = True
        Me.rbVenStatTerminated.Location = New System.Drawing.Point(236, 19)
        Me.rbVenStatTerminated.Name = "rbVenStatTerminated"
        Me.rbVenStatTerminated.Size = New System.Drawing.Size(78, 17)
        Me.rbVenStatTerminated.TabIndex = 3
        Me.rbVenStatTerminated.TabStop = True
        Me.rbVenStatTerminated.Text = "Terminated"
        Me.rbVenStatTerminated.UseVisualStyleBackColor = True
        '
        'rbVenStatAll
        '
        Me.rbVenStatAll.AutoSize = True
        Me.rbVenStatAll.Location = New System.Drawing.Point(414, 19)
        Me.rbVenStatAll.Name = "rbVenStatAll"
        Me.rbVenStatAll.Size = New System.Drawing.Size(36, 17)
        Me.rbVenStatAll.TabIndex = 4
        Me.rbVenStatAll.Text = "All"
        Me.rbVenStatAll.UseVisualStyleBackColor = True
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.grpCriteriontatus)
        Me.pnlTop.Controls.Add(Me.grpRptBy)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(557, 369)
        Me.pnlTop.TabIndex = 0
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.CtlReportDestination)
        Me.pnlBottom.Controls.Add(Me.btnOK)
        Me.pnlBottom.Controls.Add(Me.btnCancel)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 458)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(557, 135)
        Me.pnlBottom.TabIndex = 2
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.Location = New System.Drawing.Point(3, 7)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.File
        Me.CtlReportDestination.Padding = New System.Windows.Forms.Padding(8)
        Me.CtlReportDestination.SingleRow = True
        Me.CtlReportDestination.Size = New System.Drawing.Size(551, 75)
        Me.CtlReportDestination.TabIndex = 14
        '
        'pnlDateRange
        '
        Me.pnlDateRange.Controls.Add(Me.grpDateRange)
        Me.pnlDateRange.Location = New System.Drawing.Point(0, 370)
        Me.pnlDateRange.Name = "pnlDateRange"
        Me.pnlDateRange.Size = New System.Drawing.Size(557, 64)
        Me.pnlDateRange.TabIndex = 1
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.lblTo)
        Me.grpDateRange.Controls.Add(Me.lblFrom)
        Me.grpDateRange.Controls.Add(Me.uccFrom)
        Me.grpDateRange.Controls.Add(Me.uccTo)
        Me.grpDateRange.Location = New System.Drawing.Point(12, 4)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(533, 56)
        Me.grpDateRange.TabIndex = 1
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Text = "Date Range"
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(283, 24)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(32, 16)
        Me.lblTo.TabIndex = 3
        Me.lblTo.Text = "To"
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(57, 24)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(40, 16)
        Me.lblFrom.TabIndex = 1
        Me.lblFrom.Text = "From"
        '
        'uccFrom
        '
        Me.uccFrom.BackColor = System.Drawing.SystemColors.Window
        Me.uccFrom.DateButtons.Add(DateButton1)
        Me.uccFrom.Location = New System.Drawing.Point(113, 19)
        Me.uccFrom.Name = "uccFrom"
        Me.uccFrom.NonAutoSizeHeight = 23
        Me.uccFrom.Size = New System.Drawing.Size(88, 21)
        Me.uccFrom.TabIndex = 2
        Me.uccFrom.Tag = "From Date"
        '
        'uccTo
        '
        Me.uccTo.BackColor = System.Drawing.SystemColors.Window
        Me.uccTo.DateButtons.Add(DateButton2)
        Me.uccTo.Location = New System.Drawing.Point(323, 19)
        Me.uccTo.Name = "uccTo"
        Me.uccTo.NonAutoSizeHeight = 23
        Me.uccTo.Size = New System.Drawing.Size(88, 21)
        Me.uccTo.TabIndex = 4
        Me.uccTo.Tag = "To Date"
        '
        'frmViolationsandSanctions
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(557, 593)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlDateRange)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmViolationsandSanctions"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Vendor Violation Report"
        Me.grpRptBy.ResumeLayout(False)
        Me.grpRptBy.PerformLayout()
        Me.grpCriterion.ResumeLayout(False)
        Me.grpCriteriontatus.ResumeLayout(False)
        Me.grpCriteriontatus.PerformLayout()
        Me.pnlTop.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlDateRange.ResumeLayout(False)
        Me.grpDateRange.ResumeLayout(False)
        Me.grpDateRange.PerformLayout()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sfdSaveVVFileDialog As System.Windows.Forms.SaveFileDialog

End Class
