<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogWithDateRangeAndRadioButtons
#Region "Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grpReportType As System.Windows.Forms.GroupBox
    Friend WithEvents radMonthlyDetail As System.Windows.Forms.RadioButton
    Friend WithEvents radMonthlySummary As System.Windows.Forms.RadioButton
    Friend WithEvents radDaily As System.Windows.Forms.RadioButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DateButton21 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim DateButton22 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Me.grpDateRange = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.uccFrom = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblToDate = New System.Windows.Forms.Label()
        Me.uccTo = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.grpReportType = New System.Windows.Forms.GroupBox()
        Me.radMonthlyDetail = New System.Windows.Forms.RadioButton()
        Me.radMonthlySummary = New System.Windows.Forms.RadioButton()
        Me.radDaily = New System.Windows.Forms.RadioButton()
        Me.CtlReportDestination1 = New WIC.Windows.Common.ctlReportDestination()
        Me.grpReportDestination = New WIC.Windows.Common.GroupBox(Me.components)
        Me.GroupBox1 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.CtlReportDestinationWithExcel1 = New WIC.Windows.Common.ctlReportDestinationWithExcel()
        Me.grpReportDestWithExcel = New WIC.Windows.Common.GroupBox(Me.components)
        Me.grpDateRange.SuspendLayout()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpReportType.SuspendLayout()
        Me.CtlReportDestination1.SuspendLayout()
        Me.CtlReportDestinationWithExcel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.lblFrom)
        Me.grpDateRange.Controls.Add(Me.uccFrom)
        Me.grpDateRange.Controls.Add(Me.lblToDate)
        Me.grpDateRange.Controls.Add(Me.uccTo)
        Me.grpDateRange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDateRange.Location = New System.Drawing.Point(8, 8)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(368, 48)
        Me.grpDateRange.TabIndex = 19
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Text = "Date Range"
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(6, 16)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(88, 21)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccFrom
        '
        Me.uccFrom.BackColor = System.Drawing.SystemColors.Window
        Me.uccFrom.DateButtons.Add(DateButton21)
        Me.uccFrom.Format = "MM/dd/yyyy"
        Me.uccFrom.Location = New System.Drawing.Point(102, 16)
        Me.uccFrom.Name = "uccFrom"
        Me.uccFrom.NonAutoSizeHeight = 24
        Me.uccFrom.NullDateLabel = ""
        Me.uccFrom.Size = New System.Drawing.Size(100, 21)
        Me.uccFrom.TabIndex = 0
        Me.uccFrom.Tag = "From"
        Me.uccFrom.UseAlternateMonthAppearances = True
        Me.uccFrom.Value = "11/1/2005 12:00:00 AM"
        '
        'lblToDate
        '
        Me.lblToDate.Location = New System.Drawing.Point(206, 16)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(29, 21)
        Me.lblToDate.TabIndex = 2
        Me.lblToDate.Text = "To"
        Me.lblToDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccTo
        '
        Me.uccTo.BackColor = System.Drawing.SystemColors.Window
        Me.uccTo.DateButtons.Add(DateButton22)
        Me.uccTo.Format = "MM/dd/yyyy"
        Me.uccTo.Location = New System.Drawing.Point(240, 16)
        Me.uccTo.Name = "uccTo"
        Me.uccTo.NonAutoSizeHeight = 24
        Me.uccTo.NullDateLabel = ""
        Me.uccTo.Size = New System.Drawing.Size(100, 21)
        Me.uccTo.TabIndex = 1
        Me.uccTo.Tag = "To"
        Me.uccTo.Value = "11/3/2005 12:00:00 AM"
        '
        'grpReportType
        '
        Me.grpReportType.Controls.Add(Me.radMonthlyDetail)
        Me.grpReportType.Controls.Add(Me.radMonthlySummary)
        Me.grpReportType.Controls.Add(Me.radDaily)
        Me.grpReportType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportType.Location = New System.Drawing.Point(8, 69)
        Me.grpReportType.Name = "grpReportType"
        Me.grpReportType.Size = New System.Drawing.Size(368, 48)
        Me.grpReportType.TabIndex = 20
        Me.grpReportType.TabStop = False
        Me.grpReportType.Text = "Report Type"
        '
        'radMonthlyDetail
        '
        Me.radMonthlyDetail.Location = New System.Drawing.Point(240, 19)
        Me.radMonthlyDetail.Name = "radMonthlyDetail"
        Me.radMonthlyDetail.Size = New System.Drawing.Size(112, 21)
        Me.radMonthlyDetail.TabIndex = 4
        Me.radMonthlyDetail.Text = "Monthly Detail"
        '
        'radMonthlySummary
        '
        Me.radMonthlySummary.Location = New System.Drawing.Point(106, 19)
        Me.radMonthlySummary.Name = "radMonthlySummary"
        Me.radMonthlySummary.Size = New System.Drawing.Size(114, 21)
        Me.radMonthlySummary.TabIndex = 3
        Me.radMonthlySummary.Text = "Monthly Summary"
        '
        'radDaily
        '
        Me.radDaily.Checked = True
        Me.radDaily.Location = New System.Drawing.Point(24, 19)
        Me.radDaily.Name = "radDaily"
        Me.radDaily.Size = New System.Drawing.Size(50, 21)
        Me.radDaily.TabIndex = 2
        Me.radDaily.TabStop = True
        Me.radDaily.Text = "Daily"
        '
        'CtlReportDestination1
        '
        Me.CtlReportDestination1.Controls.Add(Me.grpReportDestination)
        Me.CtlReportDestination1.Controls.Add(Me.GroupBox1)
        Me.CtlReportDestination1.grpReportDestination = Me.grpReportDestination
        Me.CtlReportDestination1.Location = New System.Drawing.Point(8, 130)
        Me.CtlReportDestination1.Name = "CtlReportDestination1"
        Me.CtlReportDestination1.OutputDestination = WIC.Reporting.OutputDestination.PrintToScreen
        Me.CtlReportDestination1.Size = New System.Drawing.Size(368, 60)
        Me.CtlReportDestination1.TabIndex = 5
        '
        'grpReportDestination
        '
        Me.grpReportDestination.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpReportDestination.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportDestination.Location = New System.Drawing.Point(0, 0)
        Me.grpReportDestination.Name = "grpReportDestination"
        Me.grpReportDestination.Size = New System.Drawing.Size(368, 60)
        Me.grpReportDestination.TabIndex = 7
        Me.grpReportDestination.TabStop = False
        Me.grpReportDestination.Text = "Report Destination"
        '
        'GroupBox1
        '
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(368, 60)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Report Destination"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(189, 240)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 8
        Me.btnOk.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(301, 240)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "&Cancel"
        '
        'CtlReportDestinationWithExcel1
        '
        Me.CtlReportDestinationWithExcel1.Controls.Add(Me.grpReportDestWithExcel)
        Me.CtlReportDestinationWithExcel1.grpReportDestination = Me.grpReportDestWithExcel
        Me.CtlReportDestinationWithExcel1.Location = New System.Drawing.Point(8, 196)
        Me.CtlReportDestinationWithExcel1.Name = "CtlReportDestinationWithExcel1"
        Me.CtlReportDestinationWithExcel1.OutputDestination = WIC.Reporting.OutputDestination.PrintToScreen
        Me.CtlReportDestinationWithExcel1.Size = New System.Drawing.Size(368, 92)
        Me.CtlReportDestinationWithExcel1.TabIndex = 21
        Me.CtlReportDestinationWithExcel1.Visible = False
        '
        'grpReportDestWithExcel
        '
        Me.grpReportDestWithExcel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpReportDestWithExcel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportDestWithExcel.Location = New System.Drawing.Point(0, 0)
        Me.grpReportDestWithExcel.Name = "grpReportDestWithExcel"
        Me.grpReportDestWithExcel.Size = New System.Drawing.Size(368, 92)
        Me.grpReportDestWithExcel.TabIndex = 7
        Me.grpReportDestWithExcel.TabStop = False
        Me.grpReportDestWithExcel.Text = "Report Destination"
        '
        'frmReportDialogWithDateRangeAndRadioButtons
        '
        Me.AcceptButton = Me.btnOk
        Me.ClientSize = New System.Drawing.Size(384, 276)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.CtlReportDestination1)
        Me.Controls.Add(Me.grpReportType)
        Me.Controls.Add(Me.grpDateRange)
        Me.Controls.Add(Me.CtlReportDestinationWithExcel1)
        Me.Name = "frmReportDialogWithDateRangeAndRadioButtons"
        Me.Text = "Generate Reconciliation Control Report"
        Me.grpDateRange.ResumeLayout(False)
        Me.grpDateRange.PerformLayout()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpReportType.ResumeLayout(False)
        Me.CtlReportDestination1.ResumeLayout(False)
        Me.CtlReportDestinationWithExcel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents uccTo As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Public WithEvents lblToDate As System.Windows.Forms.Label
    Public WithEvents uccFrom As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Public WithEvents lblFrom As System.Windows.Forms.Label
    Public WithEvents grpDateRange As WIC.Windows.Common.GroupBox
    Friend WithEvents CtlReportDestination1 As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents grpReportDestination As WIC.Windows.Common.GroupBox
    Friend WithEvents GroupBox1 As WIC.Windows.Common.GroupBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents CtlReportDestinationWithExcel1 As WIC.Windows.Common.ctlReportDestinationWithExcel
    Friend WithEvents grpReportDestWithExcel As WIC.Windows.Common.GroupBox
#End Region

End Class
