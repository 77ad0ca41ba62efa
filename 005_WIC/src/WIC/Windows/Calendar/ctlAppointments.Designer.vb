Imports WIC.Windows.Common
Namespace WIC.Windows.Calendar
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlAppointments
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grpScheduleList As System.Windows.Forms.GroupBox
    Friend WithEvents dgScheduleList As WIC.Windows.Common.DataGrid
    Friend WithEvents btnApptNotice As System.Windows.Forms.Button
    Friend WithEvents btnRescheduleAppt As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAppointment As System.Windows.Forms.Button
    Friend WithEvents btnPrintSchedule As System.Windows.Forms.Button
    Friend WithEvents btnViewAll As System.Windows.Forms.Button
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpScheduleList = New System.Windows.Forms.GroupBox
        Me.btnViewAll = New System.Windows.Forms.Button
        Me.dgScheduleList = New WIC.Windows.Common.DataGrid
        Me.btnApptNotice = New System.Windows.Forms.Button
        Me.btnRescheduleAppt = New System.Windows.Forms.Button
        Me.btnDeleteAppointment = New System.Windows.Forms.Button
        Me.btnPrintSchedule = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpScheduleList.SuspendLayout()
        CType(Me.dgScheduleList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpScheduleList
        '
        Me.grpScheduleList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpScheduleList.Controls.Add(Me.btnViewAll)
        Me.grpScheduleList.Controls.Add(Me.dgScheduleList)
        Me.grpScheduleList.Controls.Add(Me.btnApptNotice)
        Me.grpScheduleList.Controls.Add(Me.btnRescheduleAppt)
        Me.grpScheduleList.Controls.Add(Me.btnDeleteAppointment)
        Me.grpScheduleList.Controls.Add(Me.btnPrintSchedule)
        Me.grpScheduleList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HelpProvider1.SetHelpKeyword(Me.grpScheduleList, "Appointments_SCREEN.htm")
        Me.grpScheduleList.Location = New System.Drawing.Point(6, 8)
        Me.grpScheduleList.Name = "grpScheduleList"
        Me.HelpProvider1.SetShowHelp(Me.grpScheduleList, True)
        Me.grpScheduleList.Size = New System.Drawing.Size(722, 400)
        Me.grpScheduleList.TabIndex = 8
        Me.grpScheduleList.TabStop = False
        '
        'btnViewAll
        '
        Me.btnViewAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnViewAll.Enabled = False
        Me.btnViewAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnViewAll.Location = New System.Drawing.Point(600, 368)
        Me.btnViewAll.Name = "btnViewAll"
        Me.btnViewAll.Size = New System.Drawing.Size(88, 23)
        Me.btnViewAll.TabIndex = 6
        Me.btnViewAll.Text = "&View All"
        '
        'dgScheduleList
        '
        Me.dgScheduleList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgScheduleList.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgScheduleList.CaptionVisible = False
        Me.dgScheduleList.DataMember = ""
        Me.dgScheduleList.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgScheduleList.Location = New System.Drawing.Point(9, 15)
        Me.dgScheduleList.Mode = WIC.Windows.Common.SelectionMode.SingleRow
        Me.dgScheduleList.Name = "dgScheduleList"
        Me.dgScheduleList.Size = New System.Drawing.Size(703, 337)
        Me.dgScheduleList.TabIndex = 1
        '
        'btnApptNotice
        '
        Me.btnApptNotice.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnApptNotice.Enabled = False
        Me.btnApptNotice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApptNotice.Location = New System.Drawing.Point(176, 368)
        Me.btnApptNotice.Name = "btnApptNotice"
        Me.btnApptNotice.Size = New System.Drawing.Size(128, 23)
        Me.btnApptNotice.TabIndex = 3
        Me.btnApptNotice.Text = "Print Appointment &Notice"
        '
        'btnRescheduleAppt
        '
        Me.btnRescheduleAppt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRescheduleAppt.Enabled = False
        Me.btnRescheduleAppt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRescheduleAppt.Location = New System.Drawing.Point(312, 368)
        Me.btnRescheduleAppt.Name = "btnRescheduleAppt"
        Me.btnRescheduleAppt.Size = New System.Drawing.Size(136, 23)
        Me.btnRescheduleAppt.TabIndex = 4
        Me.btnRescheduleAppt.Tag = ""
        Me.btnRescheduleAppt.Text = "&Reschedule Appointments"
        '
        'btnDeleteAppointment
        '
        Me.btnDeleteAppointment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAppointment.Enabled = False
        Me.btnDeleteAppointment.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteAppointment.Location = New System.Drawing.Point(464, 368)
        Me.btnDeleteAppointment.Name = "btnDeleteAppointment"
        Me.btnDeleteAppointment.Size = New System.Drawing.Size(120, 23)
        Me.btnDeleteAppointment.TabIndex = 5
        Me.btnDeleteAppointment.Text = "&Delete Appointment"
        '
        'btnPrintSchedule
        '
        Me.btnPrintSchedule.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrintSchedule.Enabled = False
        Me.btnPrintSchedule.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrintSchedule.Location = New System.Drawing.Point(72, 368)
        Me.btnPrintSchedule.Name = "btnPrintSchedule"
        Me.btnPrintSchedule.Size = New System.Drawing.Size(88, 23)
        Me.btnPrintSchedule.TabIndex = 2
        Me.btnPrintSchedule.Text = "Print &Schedule"
        '
        'ctlAppointments
        '
        Me.Controls.Add(Me.grpScheduleList)
        Me.HelpProvider1.SetHelpKeyword(Me, "Appointments_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "ctlAppointments"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(728, 416)
        Me.grpScheduleList.ResumeLayout(False)
        CType(Me.dgScheduleList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
