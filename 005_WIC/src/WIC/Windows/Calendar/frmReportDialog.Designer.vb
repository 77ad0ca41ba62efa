Namespace WIC.Windows.Calendar
Partial Class frmReportDialog
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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
    Friend WithEvents grpDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents grpClinics As System.Windows.Forms.GroupBox
    Friend WithEvents lstClinics As System.Windows.Forms.ListBox
    Friend WithEvents uccFromDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccToDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents pnlClinics As System.Windows.Forms.Panel
    Friend WithEvents pnlDateRange As System.Windows.Forms.Panel
    Friend WithEvents pnlReportDest As System.Windows.Forms.Panel
    Friend WithEvents pnlResource As System.Windows.Forms.Panel
    Friend WithEvents lblResource As System.Windows.Forms.Label
    Friend WithEvents cboResource As System.Windows.Forms.ComboBox
    Friend WithEvents pnlOkCancel As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents ctlReportDestination As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ckGroupByResource As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DateButton7 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportDialog))
        Dim DateButton10 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.grpClinics = New System.Windows.Forms.GroupBox
        Me.lstClinics = New System.Windows.Forms.ListBox
        Me.grpDateRange = New System.Windows.Forms.GroupBox
        Me.uccToDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.uccFromDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblTo = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.pnlClinics = New System.Windows.Forms.Panel
        Me.pnlDateRange = New System.Windows.Forms.Panel
        Me.pnlReportDest = New System.Windows.Forms.Panel
        Me.ctlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.pnlResource = New System.Windows.Forms.Panel
        Me.lblResource = New System.Windows.Forms.Label
        Me.cboResource = New System.Windows.Forms.ComboBox
        Me.pnlOkCancel = New System.Windows.Forms.Panel
        Me.ckGroupByResource = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpClinics.SuspendLayout()
        Me.grpDateRange.SuspendLayout()
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlClinics.SuspendLayout()
        Me.pnlDateRange.SuspendLayout()
        Me.pnlReportDest.SuspendLayout()
        Me.pnlResource.SuspendLayout()
        Me.pnlOkCancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpClinics
        '
        Me.grpClinics.Controls.Add(Me.lstClinics)
        Me.grpClinics.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpClinics.Location = New System.Drawing.Point(8, 4)
        Me.grpClinics.Name = "grpClinics"
        Me.grpClinics.Size = New System.Drawing.Size(396, 160)
        Me.grpClinics.TabIndex = 0
        Me.grpClinics.TabStop = False
        Me.grpClinics.Text = "Clinic(s)"
        '
        'lstClinics
        '
        Me.lstClinics.Items.AddRange(New Object() {"01 - Clinic WIC Program", "02 - Anytown WIC Program", "09 - Main Street WIC Program", "15 - State WIC Program"})
        Me.lstClinics.Location = New System.Drawing.Point(7, 16)
        Me.lstClinics.Name = "lstClinics"
        Me.lstClinics.ScrollAlwaysVisible = True
        Me.lstClinics.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstClinics.Size = New System.Drawing.Size(381, 134)
        Me.lstClinics.TabIndex = 0
        Me.lstClinics.Tag = "Clinics"
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.uccToDate)
        Me.grpDateRange.Controls.Add(Me.uccFromDate)
        Me.grpDateRange.Controls.Add(Me.lblTo)
        Me.grpDateRange.Controls.Add(Me.lblFrom)
        Me.grpDateRange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDateRange.Location = New System.Drawing.Point(8, 4)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(396, 52)
        Me.grpDateRange.TabIndex = 0
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Text = "Date Range"
        '
        'uccToDate
        '
        Me.uccToDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccToDate.DateButtons.Add(DateButton7)
        Me.uccToDate.Format = "MM/dd/yyyy"
        Me.uccToDate.Location = New System.Drawing.Point(256, 18)
        Me.uccToDate.Name = "uccToDate"
        Me.uccToDate.NonAutoSizeHeight = 24
        Me.uccToDate.NullDateLabel = ""
        Me.uccToDate.Size = New System.Drawing.Size(88, 21)
        Me.uccToDate.TabIndex = 3
        Me.uccToDate.Tag = "ToDate"
        Me.uccToDate.Value = resources.GetObject("uccToDate.Value")
        '
        'uccFromDate
        '
        Me.uccFromDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccFromDate.DateButtons.Add(DateButton10)
        Me.uccFromDate.Format = "MM/dd/yyyy"
        Me.uccFromDate.Location = New System.Drawing.Point(104, 18)
        Me.uccFromDate.Name = "uccFromDate"
        Me.uccFromDate.NonAutoSizeHeight = 24
        Me.uccFromDate.NullDateLabel = ""
        Me.uccFromDate.Size = New System.Drawing.Size(88, 21)
        Me.uccFromDate.TabIndex = 1
        Me.uccFromDate.Tag = "FromDate"
        Me.uccFromDate.Value = resources.GetObject("uccFromDate.Value")
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(224, 21)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(24, 16)
        Me.lblTo.TabIndex = 2
        Me.lblTo.Text = "To"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(40, 21)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(56, 16)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlClinics
        '
        Me.pnlClinics.Controls.Add(Me.grpClinics)
        Me.pnlClinics.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlClinics.Location = New System.Drawing.Point(0, 0)
        Me.pnlClinics.Name = "pnlClinics"
        Me.pnlClinics.Size = New System.Drawing.Size(410, 168)
        Me.pnlClinics.TabIndex = 0
        '
        'pnlDateRange
        '
        Me.pnlDateRange.Controls.Add(Me.grpDateRange)
        Me.pnlDateRange.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDateRange.Location = New System.Drawing.Point(0, 168)
        Me.pnlDateRange.Name = "pnlDateRange"
        Me.pnlDateRange.Size = New System.Drawing.Size(410, 60)
        Me.pnlDateRange.TabIndex = 1
        '
        'pnlReportDest
        '
        Me.pnlReportDest.Controls.Add(Me.ctlReportDestination)
        Me.pnlReportDest.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlReportDest.Location = New System.Drawing.Point(0, 228)
        Me.pnlReportDest.Name = "pnlReportDest"
        Me.pnlReportDest.Size = New System.Drawing.Size(410, 84)
        Me.pnlReportDest.TabIndex = 2
        '
        'ctlReportDestination
        '
        Me.ctlReportDestination.Location = New System.Drawing.Point(5, 6)
        Me.ctlReportDestination.Name = "ctlReportDestination"
        Me.ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.ExportToReportViewer
        Me.ctlReportDestination.Padding = New System.Windows.Forms.Padding(8)
        Me.ctlReportDestination.Size = New System.Drawing.Size(399, 72)
        Me.ctlReportDestination.TabIndex = 0
        '
        'pnlResource
        '
        Me.pnlResource.Controls.Add(Me.lblResource)
        Me.pnlResource.Controls.Add(Me.cboResource)
        Me.pnlResource.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlResource.Location = New System.Drawing.Point(0, 312)
        Me.pnlResource.Name = "pnlResource"
        Me.pnlResource.Size = New System.Drawing.Size(410, 32)
        Me.pnlResource.TabIndex = 3
        '
        'lblResource
        '
        Me.lblResource.Location = New System.Drawing.Point(72, 8)
        Me.lblResource.Name = "lblResource"
        Me.lblResource.Size = New System.Drawing.Size(100, 16)
        Me.lblResource.TabIndex = 0
        Me.lblResource.Text = "Resource"
        Me.lblResource.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboResource
        '
        Me.cboResource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResource.Location = New System.Drawing.Point(176, 4)
        Me.cboResource.Name = "cboResource"
        Me.cboResource.Size = New System.Drawing.Size(160, 21)
        Me.cboResource.TabIndex = 1
        Me.cboResource.Tag = "cboResource"
        '
        'pnlOkCancel
        '
        Me.pnlOkCancel.Controls.Add(Me.ckGroupByResource)
        Me.pnlOkCancel.Controls.Add(Me.btnCancel)
        Me.pnlOkCancel.Controls.Add(Me.btnOK)
        Me.pnlOkCancel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HelpProvider1.SetHelpNavigator(Me.pnlOkCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.pnlOkCancel.Location = New System.Drawing.Point(0, 344)
        Me.pnlOkCancel.Name = "pnlOkCancel"
        Me.HelpProvider1.SetShowHelp(Me.pnlOkCancel, True)
        Me.pnlOkCancel.Size = New System.Drawing.Size(410, 38)
        Me.pnlOkCancel.TabIndex = 4
        '
        'ckGroupByResource
        '
        Me.ckGroupByResource.Checked = True
        Me.ckGroupByResource.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckGroupByResource.Location = New System.Drawing.Point(24, 8)
        Me.ckGroupByResource.Name = "ckGroupByResource"
        Me.ckGroupByResource.Size = New System.Drawing.Size(160, 24)
        Me.ckGroupByResource.TabIndex = 2
        Me.ckGroupByResource.Text = "Group Report by Resource"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(324, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(239, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'frmReportDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(410, 380)
        Me.Controls.Add(Me.pnlOkCancel)
        Me.Controls.Add(Me.pnlResource)
        Me.Controls.Add(Me.pnlReportDest)
        Me.Controls.Add(Me.pnlDateRange)
        Me.Controls.Add(Me.pnlClinics)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportDialog"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Kept vs. Missed Appointments Report"
        Me.grpClinics.ResumeLayout(False)
        Me.grpDateRange.ResumeLayout(False)
        Me.grpDateRange.PerformLayout()
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlClinics.ResumeLayout(False)
        Me.pnlDateRange.ResumeLayout(False)
        Me.pnlReportDest.ResumeLayout(False)
        Me.pnlResource.ResumeLayout(False)
        Me.pnlOkCancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
