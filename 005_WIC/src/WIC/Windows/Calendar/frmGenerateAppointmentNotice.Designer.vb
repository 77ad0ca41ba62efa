Namespace WIC.Windows.Calendar
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerateAppointmentNotice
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

    Private components As System.ComponentModel.IContainer
    Friend WithEvents rdoLetter As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPostcard As System.Windows.Forms.RadioButton
    Friend WithEvents rdoReschedule As System.Windows.Forms.RadioButton
    Friend WithEvents rdoStandard As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpNoticeType As System.Windows.Forms.GroupBox
    Friend WithEvents grpTypeOfApptNotice As System.Windows.Forms.GroupBox
    Friend WithEvents grpDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents uccToDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccFromDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents lblMissedApptNotice As System.Windows.Forms.Label
    Friend WithEvents pnlDateRange As System.Windows.Forms.Panel
    Friend WithEvents pnlNoticeDetails As System.Windows.Forms.Panel
    Friend WithEvents ctlAddressLabels As WIC.Windows.Common.ctlAddressLabels
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmGenerateAppointmentNotice))
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.grpNoticeType = New System.Windows.Forms.GroupBox
        Me.rdoPostcard = New System.Windows.Forms.RadioButton
        Me.rdoLetter = New System.Windows.Forms.RadioButton
        Me.grpTypeOfApptNotice = New System.Windows.Forms.GroupBox
        Me.rdoStandard = New System.Windows.Forms.RadioButton
        Me.rdoReschedule = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpDateRange = New System.Windows.Forms.GroupBox
        Me.uccToDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.uccFromDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblTo = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.lblMissedApptNotice = New System.Windows.Forms.Label
        Me.pnlDateRange = New System.Windows.Forms.Panel
        Me.pnlNoticeDetails = New System.Windows.Forms.Panel
        Me.ctlAddressLabels = New WIC.Windows.Common.ctlAddressLabels
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpNoticeType.SuspendLayout()
        Me.grpTypeOfApptNotice.SuspendLayout()
        Me.grpDateRange.SuspendLayout()
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDateRange.SuspendLayout()
        Me.pnlNoticeDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpNoticeType
        '
        Me.grpNoticeType.Controls.Add(Me.rdoPostcard)
        Me.grpNoticeType.Controls.Add(Me.rdoLetter)
        Me.grpNoticeType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpNoticeType.Location = New System.Drawing.Point(8, 194)
        Me.grpNoticeType.Name = "grpNoticeType"
        Me.grpNoticeType.Size = New System.Drawing.Size(168, 48)
        Me.grpNoticeType.TabIndex = 1
        Me.grpNoticeType.TabStop = False
        Me.grpNoticeType.Tag = "NoticeType"
        Me.grpNoticeType.Text = "Notice Type"
        '
        'rdoPostcard
        '
        Me.rdoPostcard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoPostcard.Location = New System.Drawing.Point(72, 16)
        Me.rdoPostcard.Name = "rdoPostcard"
        Me.rdoPostcard.Size = New System.Drawing.Size(80, 24)
        Me.rdoPostcard.TabIndex = 1
        Me.rdoPostcard.Text = "PostCard"
        '
        'rdoLetter
        '
        Me.rdoLetter.Checked = True
        Me.rdoLetter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoLetter.Location = New System.Drawing.Point(8, 16)
        Me.rdoLetter.Name = "rdoLetter"
        Me.rdoLetter.Size = New System.Drawing.Size(48, 24)
        Me.rdoLetter.TabIndex = 0
        Me.rdoLetter.TabStop = True
        Me.rdoLetter.Text = "Letter"
        '
        'grpTypeOfApptNotice
        '
        Me.grpTypeOfApptNotice.Controls.Add(Me.rdoStandard)
        Me.grpTypeOfApptNotice.Controls.Add(Me.rdoReschedule)
        Me.grpTypeOfApptNotice.Enabled = False
        Me.grpTypeOfApptNotice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpTypeOfApptNotice.Location = New System.Drawing.Point(184, 194)
        Me.grpTypeOfApptNotice.Name = "grpTypeOfApptNotice"
        Me.grpTypeOfApptNotice.Size = New System.Drawing.Size(232, 48)
        Me.grpTypeOfApptNotice.TabIndex = 2
        Me.grpTypeOfApptNotice.TabStop = False
        Me.grpTypeOfApptNotice.Text = "Type of Appointment Notice"
        '
        'rdoStandard
        '
        Me.rdoStandard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoStandard.Location = New System.Drawing.Point(120, 20)
        Me.rdoStandard.Name = "rdoStandard"
        Me.rdoStandard.Size = New System.Drawing.Size(72, 24)
        Me.rdoStandard.TabIndex = 2
        Me.rdoStandard.Text = "Standard"
        '
        'rdoReschedule
        '
        Me.rdoReschedule.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoReschedule.Location = New System.Drawing.Point(16, 20)
        Me.rdoReschedule.Name = "rdoReschedule"
        Me.rdoReschedule.Size = New System.Drawing.Size(80, 24)
        Me.rdoReschedule.TabIndex = 1
        Me.rdoReschedule.Text = "Reschedule"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(256, 256)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(340, 256)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.uccToDate)
        Me.grpDateRange.Controls.Add(Me.uccFromDate)
        Me.grpDateRange.Controls.Add(Me.lblTo)
        Me.grpDateRange.Controls.Add(Me.lblFrom)
        Me.grpDateRange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDateRange.Location = New System.Drawing.Point(8, 10)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(408, 56)
        Me.grpDateRange.TabIndex = 5
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Tag = "DateRange"
        Me.grpDateRange.Text = "Date Range"
        '
        'uccToDate
        '
        Me.uccToDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccToDate.DateButtons.Add(DateButton1)
        Me.uccToDate.Format = "MM/dd/yyyy"
        Me.uccToDate.Location = New System.Drawing.Point(256, 18)
        Me.uccToDate.Name = "uccToDate"
        Me.uccToDate.NonAutoSizeHeight = 24
        Me.uccToDate.NullDateLabel = ""
        Me.uccToDate.Size = New System.Drawing.Size(88, 21)
        Me.uccToDate.TabIndex = 7
        Me.uccToDate.Tag = "ToDate"
        Me.uccToDate.Value = CType(resources.GetObject("uccToDate.Value"), Object)
        '
        'uccFromDate
        '
        Me.uccFromDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccFromDate.DateButtons.Add(DateButton2)
        Me.uccFromDate.Format = "MM/dd/yyyy"
        Me.uccFromDate.Location = New System.Drawing.Point(104, 18)
        Me.uccFromDate.Name = "uccFromDate"
        Me.uccFromDate.NonAutoSizeHeight = 24
        Me.uccFromDate.NullDateLabel = ""
        Me.uccFromDate.Size = New System.Drawing.Size(88, 21)
        Me.uccFromDate.TabIndex = 6
        Me.uccFromDate.Tag = "FromDate"
        Me.uccFromDate.Value = CType(resources.GetObject("uccFromDate.Value"), Object)
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(228, 18)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(24, 16)
        Me.lblTo.TabIndex = 2
        Me.lblTo.Text = "To"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(60, 18)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(40, 16)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefresh.Location = New System.Drawing.Point(9, 73)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.TabIndex = 6
        Me.btnRefresh.Text = "&Refresh"
        '
        'lblMissedApptNotice
        '
        Me.lblMissedApptNotice.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblMissedApptNotice.Location = New System.Drawing.Point(132, 78)
        Me.lblMissedApptNotice.Name = "lblMissedApptNotice"
        Me.lblMissedApptNotice.Size = New System.Drawing.Size(280, 16)
        Me.lblMissedApptNotice.TabIndex = 7
        '
        'pnlDateRange
        '
        Me.pnlDateRange.Controls.Add(Me.lblMissedApptNotice)
        Me.pnlDateRange.Controls.Add(Me.btnRefresh)
        Me.pnlDateRange.Controls.Add(Me.grpDateRange)
        Me.pnlDateRange.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDateRange.Location = New System.Drawing.Point(0, 0)
        Me.pnlDateRange.Name = "pnlDateRange"
        Me.pnlDateRange.Size = New System.Drawing.Size(424, 104)
        Me.pnlDateRange.TabIndex = 8
        '
        'pnlNoticeDetails
        '
        Me.pnlNoticeDetails.Controls.Add(Me.ctlAddressLabels)
        Me.pnlNoticeDetails.Controls.Add(Me.grpNoticeType)
        Me.pnlNoticeDetails.Controls.Add(Me.grpTypeOfApptNotice)
        Me.pnlNoticeDetails.Controls.Add(Me.btnOK)
        Me.pnlNoticeDetails.Controls.Add(Me.btnCancel)
        Me.pnlNoticeDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.HelpProvider1.SetHelpKeyword(Me.pnlNoticeDetails, "Clinic/Generate_Appointment_Notice_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.pnlNoticeDetails, System.Windows.Forms.HelpNavigator.Topic)
        Me.pnlNoticeDetails.Location = New System.Drawing.Point(0, 104)
        Me.pnlNoticeDetails.Name = "pnlNoticeDetails"
        Me.HelpProvider1.SetShowHelp(Me.pnlNoticeDetails, True)
        Me.pnlNoticeDetails.Size = New System.Drawing.Size(424, 288)
        Me.pnlNoticeDetails.TabIndex = 9
        '
        'ctlAddressLabels
        '
        Me.ctlAddressLabels.Cursor = System.Windows.Forms.Cursors.Default
        Me.ctlAddressLabels.IsStartingLabelPosition = False
        Me.ctlAddressLabels.Location = New System.Drawing.Point(4, 4)
        Me.ctlAddressLabels.Mode = Nothing
        Me.ctlAddressLabels.Name = "ctlAddressLabels"
        Me.ctlAddressLabels.Size = New System.Drawing.Size(416, 184)
        Me.ctlAddressLabels.TabIndex = 0
        Me.ctlAddressLabels.Tag = "AddressLabels"
        '
        'frmGenerateAppointmentNotice
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(424, 392)
        Me.Controls.Add(Me.pnlNoticeDetails)
        Me.Controls.Add(Me.pnlDateRange)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateAppointmentNotice"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Appointment Notice"
        Me.grpNoticeType.ResumeLayout(False)
        Me.grpTypeOfApptNotice.ResumeLayout(False)
        Me.grpDateRange.ResumeLayout(False)
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDateRange.ResumeLayout(False)
        Me.pnlNoticeDetails.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
