Namespace WIC.Windows.Calendar
Partial Class frmAppointmentScheduling
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Friend WithEvents miExit As System.Windows.Forms.MenuItem
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents cboYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents grpComments As WIC.Windows.Common.GroupBox
    Friend WithEvents grpOriginalInfoemation As WIC.Windows.Common.GroupBox
    Friend WithEvents lblNotAvailable As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblOrigClinicValue As System.Windows.Forms.Label
    Friend WithEvents lblWic As System.Windows.Forms.Label
    Friend WithEvents lblOrigDateVal As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents lblResource As System.Windows.Forms.Label
    Friend WithEvents dgscheduleappts As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents umvAppointmentCalendar As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
    Friend WithEvents GroupBox4 As WIC.Windows.Common.GroupBox
    Friend WithEvents ucciUltraCalendarInfo As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents uclUltraCalendarLook As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents grpAppointmentInfo1 As WIC.Windows.Common.GroupBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents radDayView As System.Windows.Forms.RadioButton
    Friend WithEvents radWeekView As System.Windows.Forms.RadioButton
    Friend WithEvents grpViewCalendarBy As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreviousWeek As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnInitialContact As System.Windows.Forms.Button
    Friend WithEvents btnNextWeek As System.Windows.Forms.Button
End Class
End Namespace
