Namespace WIC.Windows.Calendar
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlDaysSelection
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

    Friend WithEvents grpDays As System.Windows.Forms.GroupBox
    Friend WithEvents chkMonday As System.Windows.Forms.CheckBox
    Friend WithEvents btnDaysClearAll As System.Windows.Forms.Button
    Friend WithEvents btnDaysMarkAll As System.Windows.Forms.Button
    Friend WithEvents chkTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkWednesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkFriday As System.Windows.Forms.CheckBox
    Friend WithEvents chkThursday As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaturday As System.Windows.Forms.CheckBox
    Friend WithEvents pnlSurround As System.Windows.Forms.Panel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpDays = New System.Windows.Forms.GroupBox
        Me.chkMonday = New System.Windows.Forms.CheckBox
        Me.btnDaysClearAll = New System.Windows.Forms.Button
        Me.btnDaysMarkAll = New System.Windows.Forms.Button
        Me.chkTuesday = New System.Windows.Forms.CheckBox
        Me.chkWednesday = New System.Windows.Forms.CheckBox
        Me.chkFriday = New System.Windows.Forms.CheckBox
        Me.chkThursday = New System.Windows.Forms.CheckBox
        Me.chkSaturday = New System.Windows.Forms.CheckBox
        Me.pnlSurround = New System.Windows.Forms.Panel
        Me.grpDays.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDays
        '
        Me.grpDays.Controls.Add(Me.chkMonday)
        Me.grpDays.Controls.Add(Me.btnDaysClearAll)
        Me.grpDays.Controls.Add(Me.btnDaysMarkAll)
        Me.grpDays.Controls.Add(Me.chkTuesday)
        Me.grpDays.Controls.Add(Me.chkWednesday)
        Me.grpDays.Controls.Add(Me.chkFriday)
        Me.grpDays.Controls.Add(Me.chkThursday)
        Me.grpDays.Controls.Add(Me.chkSaturday)
        Me.grpDays.Controls.Add(Me.pnlSurround)
        Me.grpDays.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDays.Location = New System.Drawing.Point(4, 4)
        Me.grpDays.Name = "grpDays"
        Me.grpDays.Size = New System.Drawing.Size(412, 88)
        Me.grpDays.TabIndex = 13
        Me.grpDays.TabStop = False
        Me.grpDays.Tag = "Days"
        Me.grpDays.Text = "On Days"
        '
        'chkMonday
        '
        Me.chkMonday.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMonday.Location = New System.Drawing.Point(120, 20)
        Me.chkMonday.Name = "chkMonday"
        Me.chkMonday.Size = New System.Drawing.Size(68, 24)
        Me.chkMonday.TabIndex = 15
        Me.chkMonday.Text = "Monday"
        '
        'btnDaysClearAll
        '
        Me.btnDaysClearAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDaysClearAll.Location = New System.Drawing.Point(16, 52)
        Me.btnDaysClearAll.Name = "btnDaysClearAll"
        Me.btnDaysClearAll.TabIndex = 14
        Me.btnDaysClearAll.Text = "Clear All"
        '
        'btnDaysMarkAll
        '
        Me.btnDaysMarkAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDaysMarkAll.Location = New System.Drawing.Point(16, 20)
        Me.btnDaysMarkAll.Name = "btnDaysMarkAll"
        Me.btnDaysMarkAll.TabIndex = 13
        Me.btnDaysMarkAll.Text = "Mark All"
        '
        'chkTuesday
        '
        Me.chkTuesday.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTuesday.Location = New System.Drawing.Point(212, 20)
        Me.chkTuesday.Name = "chkTuesday"
        Me.chkTuesday.Size = New System.Drawing.Size(68, 24)
        Me.chkTuesday.TabIndex = 16
        Me.chkTuesday.Text = "Tuesday"
        '
        'chkWednesday
        '
        Me.chkWednesday.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWednesday.Location = New System.Drawing.Point(312, 20)
        Me.chkWednesday.Name = "chkWednesday"
        Me.chkWednesday.Size = New System.Drawing.Size(88, 24)
        Me.chkWednesday.TabIndex = 17
        Me.chkWednesday.Text = "Wednesday"
        '
        'chkFriday
        '
        Me.chkFriday.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkFriday.Location = New System.Drawing.Point(212, 52)
        Me.chkFriday.Name = "chkFriday"
        Me.chkFriday.Size = New System.Drawing.Size(68, 24)
        Me.chkFriday.TabIndex = 19
        Me.chkFriday.Text = "Friday"
        '
        'chkThursday
        '
        Me.chkThursday.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkThursday.Location = New System.Drawing.Point(120, 52)
        Me.chkThursday.Name = "chkThursday"
        Me.chkThursday.Size = New System.Drawing.Size(76, 24)
        Me.chkThursday.TabIndex = 18
        Me.chkThursday.Text = "Thursday"
        '
        'chkSaturday
        '
        Me.chkSaturday.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSaturday.Location = New System.Drawing.Point(312, 52)
        Me.chkSaturday.Name = "chkSaturday"
        Me.chkSaturday.Size = New System.Drawing.Size(88, 24)
        Me.chkSaturday.TabIndex = 20
        Me.chkSaturday.Text = "Saturday"
        '
        'pnlSurround
        '
        Me.pnlSurround.Location = New System.Drawing.Point(112, 16)
        Me.pnlSurround.Name = "pnlSurround"
        Me.pnlSurround.Size = New System.Drawing.Size(290, 64)
        Me.pnlSurround.TabIndex = 21
        Me.pnlSurround.Tag = "DaysToSelect"
        '
        'ctlDaysSelection
        '
        Me.Controls.Add(Me.grpDays)
        Me.Name = "ctlDaysSelection"
        Me.Size = New System.Drawing.Size(416, 96)
        Me.grpDays.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
