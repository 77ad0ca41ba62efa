<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerateViolationReportSummary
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
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestination
    Public WithEvents grpDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Public WithEvents CtlDateRange As WIC.Windows.Common.ctlDateRange
    Public WithEvents GroupBox1 As WIC.Windows.Common.GroupBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.GroupBox1 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.grpDateRange = New System.Windows.Forms.GroupBox
        Me.lblFrom = New System.Windows.Forms.Label
        Me.CtlDateRange = New WIC.Windows.Common.ctlDateRange
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.CtlReportDestination.SuspendLayout()
        Me.grpDateRange.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(317, 155)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(237, 155)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.Controls.Add(Me.GroupBox1)
        Me.CtlReportDestination.DockPadding.All = 8
        Me.CtlReportDestination.Location = New System.Drawing.Point(-2, 69)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Screen
        Me.CtlReportDestination.Size = New System.Drawing.Size(407, 80)
        Me.CtlReportDestination.TabIndex = 7
        '
        'GroupBox1
        '
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(391, 64)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Report Destination"
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.lblFrom)
        Me.grpDateRange.Controls.Add(Me.CtlDateRange)
        Me.grpDateRange.Location = New System.Drawing.Point(5, 13)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(384, 54)
        Me.grpDateRange.TabIndex = 6
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Tag = "grpDateRange"
        Me.grpDateRange.Text = "Date Range"
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(74, 18)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(32, 16)
        Me.lblFrom.TabIndex = 1
        Me.lblFrom.Text = "From"
        '
        'CtlDateRange
        '
        Me.CtlDateRange.EndDate = New Date(2005, 10, 3, 0, 0, 0, 0)
        Me.CtlDateRange.Location = New System.Drawing.Point(114, 16)
        Me.CtlDateRange.Name = "CtlDateRange"
        Me.CtlDateRange.Size = New System.Drawing.Size(216, 32)
        Me.CtlDateRange.StartDate = New Date(2005, 10, 1, 0, 0, 0, 0)
        Me.CtlDateRange.TabIndex = 0
        Me.CtlDateRange.Tag = "DateRange"
        '
        'frmGenerateViolationReportSummary
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(402, 184)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.Controls.Add(Me.grpDateRange)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Generate_Violation_Report_Summary_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateViolationReportSummary"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmGenerateViolationReportSummary"
        Me.CtlReportDestination.ResumeLayout(False)
        Me.grpDateRange.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
