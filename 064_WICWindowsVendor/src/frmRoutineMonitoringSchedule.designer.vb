Partial Class frmRoutineMonitoringSchedule
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtPercentageOfVendorsToInclude As System.Windows.Forms.TextBox
    Friend WithEvents lblPercentageOfVendorsToInclude As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestination

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.txtPercentageOfVendorsToInclude = New System.Windows.Forms.TextBox
        Me.lblPercentageOfVendorsToInclude = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.DockPadding.All = 8
        Me.CtlReportDestination.Location = New System.Drawing.Point(3, 46)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Viewer
        Me.CtlReportDestination.Size = New System.Drawing.Size(381, 74)
        Me.CtlReportDestination.TabIndex = 3
        '
        'txtPercentageOfVendorsToInclude
        '
        Me.txtPercentageOfVendorsToInclude.Location = New System.Drawing.Point(13, 16)
        Me.txtPercentageOfVendorsToInclude.MaxLength = 3
        Me.txtPercentageOfVendorsToInclude.Name = "txtPercentageOfVendorsToInclude"
        Me.txtPercentageOfVendorsToInclude.Size = New System.Drawing.Size(28, 20)
        Me.txtPercentageOfVendorsToInclude.TabIndex = 1
        Me.txtPercentageOfVendorsToInclude.Tag = "Percentage"
        Me.txtPercentageOfVendorsToInclude.Text = ""
        '
        'lblPercentageOfVendorsToInclude
        '
        Me.lblPercentageOfVendorsToInclude.Location = New System.Drawing.Point(45, 16)
        Me.lblPercentageOfVendorsToInclude.Name = "lblPercentageOfVendorsToInclude"
        Me.lblPercentageOfVendorsToInclude.Size = New System.Drawing.Size(240, 23)
        Me.lblPercentageOfVendorsToInclude.TabIndex = 2
        Me.lblPercentageOfVendorsToInclude.Text = "Percentage of Vendors to Include in the Report"
        Me.lblPercentageOfVendorsToInclude.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(296, 120)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(216, 120)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'frmRoutineMonitoringSchedule
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(384, 150)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtPercentageOfVendorsToInclude)
        Me.Controls.Add(Me.lblPercentageOfVendorsToInclude)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Generate_Routine_Monitoring_Schedule_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRoutineMonitoringSchedule"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Generate Routine Monitoring Schedule"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
