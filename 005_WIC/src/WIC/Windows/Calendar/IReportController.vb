Namespace WIC.Windows.Calendar
    ''' <summary>
    ''' Members take implicit values 0, 1, 2 in order, so reordering or inserting changes their
    ''' numbers.
    ''' </summary>
    Public Enum FormModeEnum
        fmSchedule
        fmReschedule
        fmMissed
    End Enum

    Public Enum AppointmentReportTypeEnum
        arKeptVsMissedReport
        arClassAttendanceReport
        arUpcomingAppointmentsReport
        arUpcomingHighRiskApptsReport
        arBreastfeedingWomenPendingPeerCounselor
    End Enum

    Public Enum AppointmentNoticeReportTypeEnum
        anrMissed
        anrNotice
        anrQueued
        anrSingleMissed
    End Enum

End Namespace
