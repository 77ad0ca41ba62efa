Imports WIC.Windows.Common

Namespace WIC.Windows.Calendar
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMissedAppointments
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents uccFromDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccToDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents grpDateRange As WIC.Windows.Common.GroupBox
    Friend WithEvents grpMissedAppt As WIC.Windows.Common.GroupBox
    Friend WithEvents dgMissedAppointments As WIC.Windows.Common.DataGrid
    Friend WithEvents grpCurCriteria As WIC.Windows.Common.GroupBox
    Friend WithEvents btnApplyCriteria As System.Windows.Forms.Button
    Friend WithEvents grpSortOrder As WIC.Windows.Common.GroupBox
    Friend WithEvents radAscending As System.Windows.Forms.RadioButton
    Friend WithEvents radDescending As System.Windows.Forms.RadioButton
    Friend WithEvents grpWicCat As WIC.Windows.Common.GroupBox
    Friend WithEvents chkInfant As System.Windows.Forms.CheckBox
    Friend WithEvents chkChild As System.Windows.Forms.CheckBox
    Friend WithEvents chkPregnant As System.Windows.Forms.CheckBox
    Friend WithEvents chkBreastfeeding As System.Windows.Forms.CheckBox
    Friend WithEvents chkNonBreastfeeding As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnFollowup As System.Windows.Forms.Button
    Friend WithEvents btnViewComments As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblCurrentDateText As System.Windows.Forms.Label
    Friend WithEvents lblCurrentDateVal As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CalendarCombo_DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim CalendarCombo_DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMissedAppointments))
        Me.grpCurCriteria = New WIC.Windows.Common.GroupBox(Me.components)
        Me.btnApplyCriteria = New System.Windows.Forms.Button()
        Me.grpDateRange = New WIC.Windows.Common.GroupBox(Me.components)
        Me.uccToDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.uccFromDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.grpSortOrder = New WIC.Windows.Common.GroupBox(Me.components)
        Me.radAscending = New System.Windows.Forms.RadioButton()
        Me.radDescending = New System.Windows.Forms.RadioButton()
        Me.grpWicCat = New WIC.Windows.Common.GroupBox(Me.components)
        Me.chkInfant = New System.Windows.Forms.CheckBox()
        Me.chkChild = New System.Windows.Forms.CheckBox()
        Me.chkPregnant = New System.Windows.Forms.CheckBox()
        Me.chkBreastfeeding = New System.Windows.Forms.CheckBox()
        Me.chkNonBreastfeeding = New System.Windows.Forms.CheckBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnFollowup = New System.Windows.Forms.Button()
        Me.btnViewComments = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.grpMissedAppt = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgMissedAppointments = New WIC.Windows.Common.DataGrid()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.lblCurrentDateText = New System.Windows.Forms.Label()
        Me.lblCurrentDateVal = New System.Windows.Forms.Label()
        Me.grpCurCriteria.SuspendLayout()
        Me.grpDateRange.SuspendLayout()
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSortOrder.SuspendLayout()
        Me.grpWicCat.SuspendLayout()
        Me.grpMissedAppt.SuspendLayout()
        CType(Me.dgMissedAppointments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpCurCriteria
        '
        Me.grpCurCriteria.Controls.Add(Me.btnApplyCriteria)
        Me.grpCurCriteria.Controls.Add(Me.grpDateRange)
        Me.grpCurCriteria.Controls.Add(Me.grpSortOrder)
        Me.grpCurCriteria.Controls.Add(Me.grpWicCat)
        Me.grpCurCriteria.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCurCriteria.Location = New System.Drawing.Point(12, 8)
        Me.grpCurCriteria.Name = "grpCurCriteria"
        Me.grpCurCriteria.Size = New System.Drawing.Size(870, 156)
        Me.grpCurCriteria.TabIndex = 0
        Me.grpCurCriteria.TabStop = False
        Me.grpCurCriteria.Text = "Current Criteria"
        '
        'btnApplyCriteria
        '
        Me.btnApplyCriteria.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApplyCriteria.Location = New System.Drawing.Point(528, 40)
        Me.btnApplyCriteria.Name = "btnApplyCriteria"
        Me.btnApplyCriteria.Size = New System.Drawing.Size(80, 23)
        Me.btnApplyCriteria.TabIndex = 7
        Me.btnApplyCriteria.Text = "&Apply Criteria"
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.uccToDate)
        Me.grpDateRange.Controls.Add(Me.uccFromDate)
        Me.grpDateRange.Controls.Add(Me.lblTo)
        Me.grpDateRange.Controls.Add(Me.lblFrom)
        Me.grpDateRange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDateRange.Location = New System.Drawing.Point(12, 20)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(272, 56)
        Me.grpDateRange.TabIndex = 1
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Text = "Appointment Date Range"
        '
        'uccToDate
        '
        Me.uccToDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccToDate.DateButtons.Add(CalendarCombo_DateButton2)
        Me.uccToDate.Format = "MM/dd/yyyy"
        Me.uccToDate.Location = New System.Drawing.Point(176, 24)
        Me.uccToDate.Name = "uccToDate"
        Me.uccToDate.NonAutoSizeHeight = 24
        Me.uccToDate.NullDateLabel = ""
        Me.uccToDate.Size = New System.Drawing.Size(88, 21)
        Me.uccToDate.TabIndex = 3
        Me.uccToDate.Tag = "ToDate"
        Me.uccToDate.Value = CType(resources.GetObject("uccToDate.Value"), Object)
        '
        'uccFromDate
        '
        Me.uccFromDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccFromDate.DateButtons.Add(CalendarCombo_DateButton1)
        Me.uccFromDate.Format = "MM/dd/yyyy"
        Me.uccFromDate.Location = New System.Drawing.Point(48, 24)
        Me.uccFromDate.Name = "uccFromDate"
        Me.uccFromDate.NonAutoSizeHeight = 24
        Me.uccFromDate.NullDateLabel = ""
        Me.uccFromDate.Size = New System.Drawing.Size(88, 21)
        Me.uccFromDate.TabIndex = 2
        Me.uccFromDate.Tag = "FromDate"
        Me.uccFromDate.Value = CType(resources.GetObject("uccFromDate.Value"), Object)
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(144, 24)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(24, 16)
        Me.lblTo.TabIndex = 0
        Me.lblTo.Text = "To"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(8, 24)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(32, 16)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpSortOrder
        '
        Me.grpSortOrder.Controls.Add(Me.radAscending)
        Me.grpSortOrder.Controls.Add(Me.radDescending)
        Me.grpSortOrder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSortOrder.Location = New System.Drawing.Point(296, 20)
        Me.grpSortOrder.Name = "grpSortOrder"
        Me.grpSortOrder.Size = New System.Drawing.Size(200, 56)
        Me.grpSortOrder.TabIndex = 4
        Me.grpSortOrder.TabStop = False
        Me.grpSortOrder.Tag = "SortOrder"
        Me.grpSortOrder.Text = "Sort Order"
        '
        'radAscending
        '
        Me.radAscending.Checked = True
        Me.radAscending.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radAscending.Location = New System.Drawing.Point(12, 24)
        Me.radAscending.Name = "radAscending"
        Me.radAscending.Size = New System.Drawing.Size(80, 24)
        Me.radAscending.TabIndex = 5
        Me.radAscending.TabStop = True
        Me.radAscending.Text = "Ascending"
        '
        'radDescending
        '
        Me.radDescending.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radDescending.Location = New System.Drawing.Point(100, 24)
        Me.radDescending.Name = "radDescending"
        Me.radDescending.Size = New System.Drawing.Size(92, 24)
        Me.radDescending.TabIndex = 6
        Me.radDescending.Text = "Descending"
        '
        'grpWicCat
        '
        Me.grpWicCat.Controls.Add(Me.chkInfant)
        Me.grpWicCat.Controls.Add(Me.chkChild)
        Me.grpWicCat.Controls.Add(Me.chkPregnant)
        Me.grpWicCat.Controls.Add(Me.chkBreastfeeding)
        Me.grpWicCat.Controls.Add(Me.chkNonBreastfeeding)
        Me.grpWicCat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpWicCat.Location = New System.Drawing.Point(12, 88)
        Me.grpWicCat.Name = "grpWicCat"
        Me.grpWicCat.Size = New System.Drawing.Size(616, 56)
        Me.grpWicCat.TabIndex = 8
        Me.grpWicCat.TabStop = False
        Me.grpWicCat.Tag = "WicCategory"
        Me.grpWicCat.Text = "WIC Category"
        '
        'chkInfant
        '
        Me.chkInfant.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkInfant.Location = New System.Drawing.Point(16, 20)
        Me.chkInfant.Name = "chkInfant"
        Me.chkInfant.Size = New System.Drawing.Size(72, 24)
        Me.chkInfant.TabIndex = 9
        Me.chkInfant.Text = "Infant"
        '
        'chkChild
        '
        Me.chkChild.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkChild.Location = New System.Drawing.Point(136, 20)
        Me.chkChild.Name = "chkChild"
        Me.chkChild.Size = New System.Drawing.Size(64, 24)
        Me.chkChild.TabIndex = 10
        Me.chkChild.Text = "Child"
        '
        'chkPregnant
        '
        Me.chkPregnant.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPregnant.Location = New System.Drawing.Point(248, 20)
        Me.chkPregnant.Name = "chkPregnant"
        Me.chkPregnant.Size = New System.Drawing.Size(72, 24)
        Me.chkPregnant.TabIndex = 11
        Me.chkPregnant.Text = "Pregnant"
        '
        'chkBreastfeeding
        '
        Me.chkBreastfeeding.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkBreastfeeding.Location = New System.Drawing.Point(360, 20)
        Me.chkBreastfeeding.Name = "chkBreastfeeding"
        Me.chkBreastfeeding.Size = New System.Drawing.Size(96, 24)
        Me.chkBreastfeeding.TabIndex = 12
        Me.chkBreastfeeding.Text = "Breastfeeding"
        '
        'chkNonBreastfeeding
        '
        Me.chkNonBreastfeeding.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNonBreastfeeding.Location = New System.Drawing.Point(480, 20)
        Me.chkNonBreastfeeding.Name = "chkNonBreastfeeding"
        Me.chkNonBreastfeeding.Size = New System.Drawing.Size(120, 24)
        Me.chkNonBreastfeeding.TabIndex = 13
        Me.chkNonBreastfeeding.Text = "Non-Breastfeeding"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(519, 613)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 16
        Me.btnPrint.Text = "&Print"
        '
        'btnFollowup
        '
        Me.btnFollowup.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnFollowup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFollowup.Location = New System.Drawing.Point(607, 613)
        Me.btnFollowup.Name = "btnFollowup"
        Me.btnFollowup.Size = New System.Drawing.Size(75, 23)
        Me.btnFollowup.TabIndex = 17
        Me.btnFollowup.Text = "&Follow-up"
        '
        'btnViewComments
        '
        Me.btnViewComments.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnViewComments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnViewComments.Location = New System.Drawing.Point(691, 613)
        Me.btnViewComments.Name = "btnViewComments"
        Me.btnViewComments.Size = New System.Drawing.Size(100, 23)
        Me.btnViewComments.TabIndex = 18
        Me.btnViewComments.Text = "&View Comments"
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(807, 613)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 19
        Me.btnClose.Text = "Close"
        '
        'grpMissedAppt
        '
        Me.grpMissedAppt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grpMissedAppt.Controls.Add(Me.dgMissedAppointments)
        Me.grpMissedAppt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMissedAppt.Location = New System.Drawing.Point(12, 170)
        Me.grpMissedAppt.Name = "grpMissedAppt"
        Me.grpMissedAppt.Size = New System.Drawing.Size(870, 434)
        Me.grpMissedAppt.TabIndex = 14
        Me.grpMissedAppt.TabStop = False
        Me.grpMissedAppt.Text = "Missed Appointments"
        '
        'dgMissedAppointments
        '
        Me.dgMissedAppointments.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dgMissedAppointments.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgMissedAppointments.CaptionBackColor = System.Drawing.SystemColors.ActiveBorder
        Me.dgMissedAppointments.CaptionForeColor = System.Drawing.SystemColors.ControlText
        Me.dgMissedAppointments.CaptionVisible = False
        Me.dgMissedAppointments.ColumnHeaderHeight = 26
        Me.dgMissedAppointments.DataMember = ""
        Me.dgMissedAppointments.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgMissedAppointments.Location = New System.Drawing.Point(8, 16)
        Me.dgMissedAppointments.Mode = WIC.Windows.Common.SelectionMode.SingleRow
        Me.dgMissedAppointments.Name = "dgMissedAppointments"
        Me.dgMissedAppointments.Size = New System.Drawing.Size(856, 412)
        Me.dgMissedAppointments.TabIndex = 15
        Me.dgMissedAppointments.Tag = "AppointmentsList"
        '
        'lblCurrentDateText
        '
        Me.lblCurrentDateText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCurrentDateText.Location = New System.Drawing.Point(9, 613)
        Me.lblCurrentDateText.Name = "lblCurrentDateText"
        Me.lblCurrentDateText.Size = New System.Drawing.Size(72, 16)
        Me.lblCurrentDateText.TabIndex = 20
        Me.lblCurrentDateText.Text = "Current Date:"
        '
        'lblCurrentDateVal
        '
        Me.lblCurrentDateVal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCurrentDateVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCurrentDateVal.Location = New System.Drawing.Point(81, 613)
        Me.lblCurrentDateVal.Name = "lblCurrentDateVal"
        Me.lblCurrentDateVal.Size = New System.Drawing.Size(72, 16)
        Me.lblCurrentDateVal.TabIndex = 21
        '
        'frmMissedAppointments
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(885, 648)
        Me.Controls.Add(Me.lblCurrentDateVal)
        Me.Controls.Add(Me.lblCurrentDateText)
        Me.Controls.Add(Me.grpMissedAppt)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.grpCurCriteria)
        Me.Controls.Add(Me.btnFollowup)
        Me.Controls.Add(Me.btnViewComments)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Missed_Appointments_Follow-up_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMissedAppointments"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Title
        Me.grpCurCriteria.ResumeLayout(False)
        Me.grpDateRange.ResumeLayout(False)
        Me.grpDateRange.PerformLayout()
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSortOrder.ResumeLayout(False)
        Me.grpWicCat.ResumeLayout(False)
        Me.grpMissedAppt.ResumeLayout(False)
        CType(Me.dgMissedAppointments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
