Namespace WIC.Windows.Calendar
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlWeeksSelection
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

    Friend WithEvents grpServiceSiteOpen As System.Windows.Forms.GroupBox
    Friend WithEvents chkWeek1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnOpenClearAll As System.Windows.Forms.Button
    Friend WithEvents btnOpenMarkAll As System.Windows.Forms.Button
    Friend WithEvents chkWeek2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkWeek3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkWeek5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkWeek4 As System.Windows.Forms.CheckBox
    Friend WithEvents pnlSurroundWeeks As System.Windows.Forms.Panel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpServiceSiteOpen = New System.Windows.Forms.GroupBox
        Me.chkWeek1 = New System.Windows.Forms.CheckBox
        Me.btnOpenClearAll = New System.Windows.Forms.Button
        Me.btnOpenMarkAll = New System.Windows.Forms.Button
        Me.chkWeek2 = New System.Windows.Forms.CheckBox
        Me.chkWeek3 = New System.Windows.Forms.CheckBox
        Me.chkWeek5 = New System.Windows.Forms.CheckBox
        Me.chkWeek4 = New System.Windows.Forms.CheckBox
        Me.pnlSurroundWeeks = New System.Windows.Forms.Panel
        Me.grpServiceSiteOpen.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpServiceSiteOpen
        '
        Me.grpServiceSiteOpen.Controls.Add(Me.chkWeek1)
        Me.grpServiceSiteOpen.Controls.Add(Me.btnOpenClearAll)
        Me.grpServiceSiteOpen.Controls.Add(Me.btnOpenMarkAll)
        Me.grpServiceSiteOpen.Controls.Add(Me.chkWeek2)
        Me.grpServiceSiteOpen.Controls.Add(Me.chkWeek3)
        Me.grpServiceSiteOpen.Controls.Add(Me.chkWeek5)
        Me.grpServiceSiteOpen.Controls.Add(Me.chkWeek4)
        Me.grpServiceSiteOpen.Controls.Add(Me.pnlSurroundWeeks)
        Me.grpServiceSiteOpen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpServiceSiteOpen.Location = New System.Drawing.Point(6, 5)
        Me.grpServiceSiteOpen.Name = "grpServiceSiteOpen"
        Me.grpServiceSiteOpen.Size = New System.Drawing.Size(402, 88)
        Me.grpServiceSiteOpen.TabIndex = 5
        Me.grpServiceSiteOpen.TabStop = False
        Me.grpServiceSiteOpen.Tag = "ServiceSiteOpen"
        Me.grpServiceSiteOpen.Text = "Clinic is Open"
        '
        'chkWeek1
        '
        Me.chkWeek1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWeek1.Location = New System.Drawing.Point(120, 24)
        Me.chkWeek1.Name = "chkWeek1"
        Me.chkWeek1.Size = New System.Drawing.Size(68, 24)
        Me.chkWeek1.TabIndex = 7
        Me.chkWeek1.Text = "Week 1"
        '
        'btnOpenClearAll
        '
        Me.btnOpenClearAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenClearAll.Location = New System.Drawing.Point(20, 56)
        Me.btnOpenClearAll.Name = "btnOpenClearAll"
        Me.btnOpenClearAll.TabIndex = 6
        Me.btnOpenClearAll.Text = "Clear All"
        '
        'btnOpenMarkAll
        '
        Me.btnOpenMarkAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenMarkAll.Location = New System.Drawing.Point(20, 24)
        Me.btnOpenMarkAll.Name = "btnOpenMarkAll"
        Me.btnOpenMarkAll.TabIndex = 5
        Me.btnOpenMarkAll.Text = "Mark All"
        '
        'chkWeek2
        '
        Me.chkWeek2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWeek2.Location = New System.Drawing.Point(212, 24)
        Me.chkWeek2.Name = "chkWeek2"
        Me.chkWeek2.Size = New System.Drawing.Size(68, 24)
        Me.chkWeek2.TabIndex = 8
        Me.chkWeek2.Text = "Week 2"
        '
        'chkWeek3
        '
        Me.chkWeek3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWeek3.Location = New System.Drawing.Point(312, 24)
        Me.chkWeek3.Name = "chkWeek3"
        Me.chkWeek3.Size = New System.Drawing.Size(68, 24)
        Me.chkWeek3.TabIndex = 9
        Me.chkWeek3.Text = "Week 3"
        '
        'chkWeek5
        '
        Me.chkWeek5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWeek5.Location = New System.Drawing.Point(212, 56)
        Me.chkWeek5.Name = "chkWeek5"
        Me.chkWeek5.Size = New System.Drawing.Size(68, 24)
        Me.chkWeek5.TabIndex = 11
        Me.chkWeek5.Text = "Week 5"
        '
        'chkWeek4
        '
        Me.chkWeek4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWeek4.Location = New System.Drawing.Point(120, 56)
        Me.chkWeek4.Name = "chkWeek4"
        Me.chkWeek4.Size = New System.Drawing.Size(68, 24)
        Me.chkWeek4.TabIndex = 10
        Me.chkWeek4.Text = "Week 4"
        '
        'pnlSurroundWeeks
        '
        Me.pnlSurroundWeeks.Location = New System.Drawing.Point(104, 16)
        Me.pnlSurroundWeeks.Name = "pnlSurroundWeeks"
        Me.pnlSurroundWeeks.Size = New System.Drawing.Size(288, 64)
        Me.pnlSurroundWeeks.TabIndex = 12
        Me.pnlSurroundWeeks.Tag = "WeeksToSelect"
        '
        'ctlWeeksSelection
        '
        Me.Controls.Add(Me.grpServiceSiteOpen)
        Me.Name = "ctlWeeksSelection"
        Me.Size = New System.Drawing.Size(416, 96)
        Me.grpServiceSiteOpen.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
