<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerateVendorWithoutMonitoringVisit
    Inherits DRALENIA.BPDS.Windows.Forms.Form


    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Public WithEvents CtlDateRange As WIC.Windows.Common.ctlDateRange
    Public WithEvents lblVendor As System.Windows.Forms.Label
    Public WithEvents grpDateRange As System.Windows.Forms.GroupBox
    Public WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestination
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtWithinDays As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblVendor = New System.Windows.Forms.Label
        Me.grpDateRange = New System.Windows.Forms.GroupBox
        Me.lblFrom = New System.Windows.Forms.Label
        Me.CtlDateRange = New WIC.Windows.Common.ctlDateRange
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.txtWithinDays = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpDateRange.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblVendor
        '
        Me.lblVendor.Location = New System.Drawing.Point(48, 74)
        Me.lblVendor.Name = "lblVendor"
        Me.lblVendor.Size = New System.Drawing.Size(136, 16)
        Me.lblVendor.TabIndex = 3
        Me.lblVendor.Text = "No Monitoring visit within"
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.lblFrom)
        Me.grpDateRange.Controls.Add(Me.CtlDateRange)
        Me.grpDateRange.Location = New System.Drawing.Point(24, 10)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(384, 54)
        Me.grpDateRange.TabIndex = 0
        Me.grpDateRange.TabStop = False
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
        Me.CtlDateRange.TabIndex = 2
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.DockPadding.All = 8
        Me.CtlReportDestination.Location = New System.Drawing.Point(16, 106)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.PrinterLandscape
        Me.CtlReportDestination.Size = New System.Drawing.Size(407, 80)
        Me.CtlReportDestination.TabIndex = 6
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(320, 192)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(240, 192)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'txtWithinDays
        '
        Me.txtWithinDays.Location = New System.Drawing.Point(183, 72)
        Me.txtWithinDays.Name = "txtWithinDays"
        Me.txtWithinDays.Size = New System.Drawing.Size(28, 20)
        Me.txtWithinDays.TabIndex = 4
        Me.txtWithinDays.Tag = "Percentage"
        Me.txtWithinDays.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(220, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(180, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "day(s) of compliance activity"
        '
        'frmGenerateVendorWithoutMonitoringVisit
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(442, 232)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtWithinDays)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.Controls.Add(Me.grpDateRange)
        Me.Controls.Add(Me.lblVendor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Generate_Vendors_without_Monitoring_Visits_Report_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateVendorWithoutMonitoringVisit"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Vendors without Monitoring Visits Report "
        Me.grpDateRange.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
