<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCertificationDue
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents grpReportType As System.Windows.Forms.GroupBox
    Friend WithEvents radSummary As System.Windows.Forms.RadioButton
    Friend WithEvents radDetail As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lstServiceSites As System.Windows.Forms.ListBox
    Friend WithEvents grpDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents uccFrom As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccTo As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents radnotices As System.Windows.Forms.RadioButton
    Friend WithEvents CtlAddressLabels As WIC.Windows.Common.ctlAddressLabels

    Friend WithEvents CtlReportDestination1 As WIC.Windows.Common.ctlReportDestinationWithExcel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Me.grpReportType = New System.Windows.Forms.GroupBox()
        Me.radnotices = New System.Windows.Forms.RadioButton()
        Me.radDetail = New System.Windows.Forms.RadioButton()
        Me.radSummary = New System.Windows.Forms.RadioButton()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lstServiceSites = New System.Windows.Forms.ListBox()
        Me.grpDateRange = New System.Windows.Forms.GroupBox()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.uccFrom = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.uccTo = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.CtlAddressLabels = New WIC.Windows.Common.ctlAddressLabels
        Me.CtlReportDestination1 = New WIC.Windows.Common.ctlReportDestinationWithExcel()
        Me.grpReportType.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpDateRange.SuspendLayout()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpReportType
        '
        Me.grpReportType.Controls.Add(Me.radnotices)
        Me.grpReportType.Controls.Add(Me.radDetail)
        Me.grpReportType.Controls.Add(Me.radSummary)
        Me.grpReportType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportType.Location = New System.Drawing.Point(8, 226)
        Me.grpReportType.Name = "grpReportType"
        Me.grpReportType.Size = New System.Drawing.Size(400, 64)
        Me.grpReportType.TabIndex = 2
        Me.grpReportType.TabStop = False
        Me.grpReportType.Text = "Output Type"
        '
        'radnotices
        '
        Me.radnotices.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radnotices.Location = New System.Drawing.Point(280, 24)
        Me.radnotices.Name = "radnotices"
        Me.radnotices.Size = New System.Drawing.Size(104, 24)
        Me.radnotices.TabIndex = 2
        Me.radnotices.TabStop = True
        Me.radnotices.Text = "Official Notices"
        '
        'radDetail
        '
        Me.radDetail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radDetail.Location = New System.Drawing.Point(168, 24)
        Me.radDetail.Name = "radDetail"
        Me.radDetail.Size = New System.Drawing.Size(88, 24)
        Me.radDetail.TabIndex = 1
        Me.radDetail.TabStop = True
        Me.radDetail.Text = "Detail Report"
        '
        'radSummary
        '
        Me.radSummary.Checked = True
        Me.radSummary.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radSummary.Location = New System.Drawing.Point(24, 24)
        Me.radSummary.Name = "radSummary"
        Me.radSummary.Size = New System.Drawing.Size(112, 24)
        Me.radSummary.TabIndex = 0
        Me.radSummary.TabStop = True
        Me.radSummary.Text = "Summary Report"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(247, 614)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(327, 614)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lstServiceSites)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 128)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Clinic(s)"
        '
        'lstServiceSites
        '
        Me.lstServiceSites.Location = New System.Drawing.Point(8, 24)
        Me.lstServiceSites.Name = "lstServiceSites"
        Me.lstServiceSites.ScrollAlwaysVisible = True
        Me.lstServiceSites.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstServiceSites.Size = New System.Drawing.Size(376, 95)
        Me.lstServiceSites.TabIndex = 0
        Me.lstServiceSites.Tag = "Clinic"
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.lblTo)
        Me.grpDateRange.Controls.Add(Me.lblFrom)
        Me.grpDateRange.Controls.Add(Me.uccFrom)
        Me.grpDateRange.Controls.Add(Me.uccTo)
        Me.grpDateRange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDateRange.Location = New System.Drawing.Point(8, 160)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(400, 50)
        Me.grpDateRange.TabIndex = 1
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Text = "Date Range"
        '
        'lblTo
        '
        Me.lblTo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.Location = New System.Drawing.Point(234, 19)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(48, 19)
        Me.lblTo.TabIndex = 3
        Me.lblTo.Text = "To"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrom
        '
        Me.lblFrom.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom.Location = New System.Drawing.Point(49, 19)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(41, 19)
        Me.lblFrom.TabIndex = 2
        Me.lblFrom.Text = "From"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccFrom
        '
        Me.uccFrom.AutoSize = False
        Me.uccFrom.BackColor = System.Drawing.SystemColors.Window
        Me.uccFrom.DateButtons.Add(DateButton1)
        Me.uccFrom.Location = New System.Drawing.Point(96, 17)
        Me.uccFrom.Name = "uccFrom"
        Me.uccFrom.NonAutoSizeHeight = 21
        Me.uccFrom.Size = New System.Drawing.Size(88, 21)
        Me.uccFrom.TabIndex = 0
        Me.uccFrom.Tag = "From Date"
        '
        'uccTo
        '
        Me.uccTo.AutoSize = False
        Me.uccTo.BackColor = System.Drawing.SystemColors.Window
        Me.uccTo.DateButtons.Add(DateButton2)
        Me.uccTo.Location = New System.Drawing.Point(288, 17)
        Me.uccTo.Name = "uccTo"
        Me.uccTo.NonAutoSizeHeight = 21
        Me.uccTo.Size = New System.Drawing.Size(88, 21)
        Me.uccTo.TabIndex = 1
        Me.uccTo.Tag = "To Date"
        '
        'CtlAddressLabels
        '
        Me.CtlAddressLabels.Enabled = False
        Me.CtlAddressLabels.IsStartingLabelPosition = False
        Me.CtlAddressLabels.Location = New System.Drawing.Point(4, 306)
        Me.CtlAddressLabels.Mode = Nothing
        Me.CtlAddressLabels.Name = "CtlAddressLabels"
        Me.CtlAddressLabels.Size = New System.Drawing.Size(404, 184)
        Me.CtlAddressLabels.TabIndex = 3
        '
        'CtlReportDestination1
        '
        Me.CtlReportDestination1.Location = New System.Drawing.Point(8, 506)
        Me.CtlReportDestination1.Name = "CtlReportDestination1"
        Me.CtlReportDestination1.OutputDestination = WIC.Reporting.OutputDestination.Screen
        Me.CtlReportDestination1.Size = New System.Drawing.Size(400, 92)
        Me.CtlReportDestination1.TabIndex = 4
        '
        'frmCertificationDue
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(416, 653)
        Me.Controls.Add(Me.CtlReportDestination1)
        Me.Controls.Add(Me.grpDateRange)
        Me.Controls.Add(Me.CtlAddressLabels)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpReportType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCertificationDue"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmCertificationDue"
        Me.grpReportType.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.grpDateRange.ResumeLayout(False)
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
