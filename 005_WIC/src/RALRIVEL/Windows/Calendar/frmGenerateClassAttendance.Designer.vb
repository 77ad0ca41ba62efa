Namespace WIC.Windows.Calendar
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerateClassAttendance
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmGenerateClassAttendance))
        DateButton1 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Me.grpAppDateRange = New WIC.Windows.Common.GroupBox(Me.components)
        Me.uccTo = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.uccFrom = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ctlReportDestination = New WIC.Windows.Common.ctlReportDestination()
        Me.grpAppDateRange.SuspendLayout()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpAppDateRange
        '
        Me.grpAppDateRange.Controls.Add(Me.uccTo)
        Me.grpAppDateRange.Controls.Add(Me.uccFrom)
        Me.grpAppDateRange.Controls.Add(Me.lblTo)
        Me.grpAppDateRange.Controls.Add(Me.lblFrom)
        Me.grpAppDateRange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAppDateRange.Location = New System.Drawing.Point(9, 12)
        Me.grpAppDateRange.Name = "grpAppDateRange"
        Me.grpAppDateRange.Size = New System.Drawing.Size(388, 56)
        Me.grpAppDateRange.TabIndex = 1
        Me.grpAppDateRange.TabStop = False
        Me.grpAppDateRange.Text = "Date Range"
        '
        'uccTo
        '
        DateButton2.Caption = "Today"
        Me.uccTo.DateButtons.Add(DateButton2)
        Me.uccTo.Location = New System.Drawing.Point(232, 24)
        Me.uccTo.Name = "uccTo"
        Me.uccTo.NonAutoSizeHeight = 23
        Me.uccTo.NullDateLabel = ""
        Me.uccTo.Size = New System.Drawing.Size(86, 21)
        Me.uccTo.TabIndex = 2
        Me.uccTo.Tag = "To Date"
        Me.uccTo.Value = CType(resources.GetObject("uccTo.Value"), Object)
        '
        'uccFrom
        '
        DateButton1.Caption = "Today"
        Me.uccFrom.DateButtons.Add(DateButton1)
        Me.uccFrom.Location = New System.Drawing.Point(108, 24)
        Me.uccFrom.Name = "uccFrom"
        Me.uccFrom.NonAutoSizeHeight = 23
        Me.uccFrom.NullDateLabel = ""
        Me.uccFrom.Size = New System.Drawing.Size(86, 21)
        Me.uccFrom.TabIndex = 1
        Me.uccFrom.Tag = "From Date"
        Me.uccFrom.Value = CType(resources.GetObject("uccFrom.Value"), Object)
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(200, 24)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(24, 20)
        Me.lblTo.TabIndex = 0
        Me.lblTo.Text = "To"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(72, 24)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(32, 20)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(234, 166)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(320, 166)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'ctlReportDestination
        '
        Me.ctlReportDestination.DockPadding.All = 8
        Me.ctlReportDestination.Location = New System.Drawing.Point(10, 75)
        Me.ctlReportDestination.Name = "ctlReportDestination"
        Me.ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Viewer
        Me.ctlReportDestination.Size = New System.Drawing.Size(388, 72)
        Me.ctlReportDestination.TabIndex = 2
        '
        'frmGenerateClassAttendance
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(408, 198)
        Me.Controls.Add(Me.ctlReportDestination)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpAppDateRange)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Generate_Class_Attendance_Report_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateClassAttendance"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Class Attendance Report"
        Me.grpAppDateRange.ResumeLayout(False)
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grpAppDateRange As WIC.Windows.Common.GroupBox
    Friend WithEvents uccTo As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccFrom As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ctlReportDestination As WIC.Windows.Common.ctlReportDestination

End Class
End Namespace
