Namespace WIC.Windows.Calendar
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppointmentsToSchedule
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnScheduleAppointment As System.Windows.Forms.Button
    Friend WithEvents btnScheduleGroupClass As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnScheduleAppointment = New System.Windows.Forms.Button
        Me.btnScheduleGroupClass = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'btnScheduleAppointment
        '
        Me.btnScheduleAppointment.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnScheduleAppointment.Location = New System.Drawing.Point(20, 16)
        Me.btnScheduleAppointment.Name = "btnScheduleAppointment"
        Me.btnScheduleAppointment.Size = New System.Drawing.Size(136, 23)
        Me.btnScheduleAppointment.TabIndex = 0
        Me.btnScheduleAppointment.Text = "Schedule &Appointment"
        '
        'btnScheduleGroupClass
        '
        Me.btnScheduleGroupClass.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnScheduleGroupClass.Location = New System.Drawing.Point(164, 16)
        Me.btnScheduleGroupClass.Name = "btnScheduleGroupClass"
        Me.btnScheduleGroupClass.Size = New System.Drawing.Size(136, 23)
        Me.btnScheduleGroupClass.TabIndex = 1
        Me.btnScheduleGroupClass.Text = "Schedule &Group Class"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(225, 49)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        '
        'frmAppointmentsToSchedule
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(320, 84)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnScheduleGroupClass)
        Me.Controls.Add(Me.btnScheduleAppointment)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Select_Appointment_to_Schedule_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAppointmentsToSchedule"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = FormTitle
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
End Namespace
