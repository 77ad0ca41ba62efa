Imports Infragistics.Win.UltraWinSchedule
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmClinicReportDialog
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents grpServiceSite As WIC.Windows.Common.GroupBox
    Friend WithEvents grpAppDateRange As WIC.Windows.Common.GroupBox
    Friend WithEvents lstClinic As System.Windows.Forms.ListBox
    Friend WithEvents uccFrom As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccTo As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents ctlReportDestination As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmClinicReportDialog))
        DateButton1 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.grpServiceSite = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lstClinic = New System.Windows.Forms.ListBox
        Me.grpAppDateRange = New WIC.Windows.Common.GroupBox(Me.components)
        Me.uccTo = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.uccFrom = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblTo = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.ctlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpServiceSite.SuspendLayout()
        Me.grpAppDateRange.SuspendLayout()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpServiceSite
        '
        Me.grpServiceSite.Controls.Add(Me.lstClinic)
        Me.grpServiceSite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpServiceSite.Location = New System.Drawing.Point(8, 8)
        Me.grpServiceSite.Name = "grpServiceSite"
        Me.grpServiceSite.Size = New System.Drawing.Size(388, 176)
        Me.grpServiceSite.TabIndex = 0
        Me.grpServiceSite.TabStop = False
        Me.grpServiceSite.Text = "Clinic(s)"
        '
        'lstClinic
        '
        Me.lstClinic.Location = New System.Drawing.Point(8, 20)
        Me.lstClinic.Name = "lstClinic"
        Me.lstClinic.Size = New System.Drawing.Size(372, 147)
        Me.lstClinic.TabIndex = 0
        Me.lstClinic.Tag = "Clinic(s)"
        '
        'grpAppDateRange
        '
        Me.grpAppDateRange.Controls.Add(Me.uccTo)
        Me.grpAppDateRange.Controls.Add(Me.uccFrom)
        Me.grpAppDateRange.Controls.Add(Me.lblTo)
        Me.grpAppDateRange.Controls.Add(Me.lblFrom)
        Me.grpAppDateRange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAppDateRange.Location = New System.Drawing.Point(8, 192)
        Me.grpAppDateRange.Name = "grpAppDateRange"
        Me.grpAppDateRange.Size = New System.Drawing.Size(388, 52)
        Me.grpAppDateRange.TabIndex = 1
        Me.grpAppDateRange.TabStop = False
        Me.grpAppDateRange.Text = "Application Date Range"
        '
        'uccTo
        '
        Me.uccTo.BackColor = System.Drawing.SystemColors.Window
        Me.uccTo.DateButtons.Add(DateButton2)
        Me.uccTo.Location = New System.Drawing.Point(232, 24)
        Me.uccTo.Name = "uccTo"
        Me.uccTo.NonAutoSizeHeight = 23
        Me.uccTo.NullDateLabel = ""
        Me.uccTo.Size = New System.Drawing.Size(86, 21)
        Me.uccTo.TabIndex = 2
        Me.uccTo.Tag = "To Date"
        Me.uccTo.Value = resources.GetObject("uccTo.Value")
        '
        'uccFrom
        '
        Me.uccFrom.BackColor = System.Drawing.SystemColors.Window
        Me.uccFrom.DateButtons.Add(DateButton1)
        Me.uccFrom.Location = New System.Drawing.Point(108, 24)
        Me.uccFrom.Name = "uccFrom"
        Me.uccFrom.NonAutoSizeHeight = 23
        Me.uccFrom.NullDateLabel = ""
        Me.uccFrom.Size = New System.Drawing.Size(86, 21)
        Me.uccFrom.TabIndex = 1
        Me.uccFrom.Tag = "From Date"
        Me.uccFrom.Value = resources.GetObject("uccFrom.Value")
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Location = New System.Drawing.Point(208, 26)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(17, 16)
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
        Me.btnOK.Location = New System.Drawing.Point(236, 336)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(320, 336)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'ctlReportDestination
        '
        Me.ctlReportDestination.DockPadding.All = 8
        Me.ctlReportDestination.Location = New System.Drawing.Point(0, 248)
        Me.ctlReportDestination.Name = "ctlReportDestination"
        Me.ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Viewer
        Me.ctlReportDestination.Size = New System.Drawing.Size(404, 76)
        Me.ctlReportDestination.TabIndex = 2
        '
        'frmClinicReportDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(402, 368)
        Me.Controls.Add(Me.ctlReportDestination)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpAppDateRange)
        Me.Controls.Add(Me.grpServiceSite)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClinicReportDialog"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.grpServiceSite.ResumeLayout(False)
        Me.grpAppDateRange.ResumeLayout(False)
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
