' Declares three enums for calendar form modes and for appointment report and notice types. Each
' enum ends with alias members that take the value of a named earlier member rather than a new
' number.
Namespace WIC.Windows.Calendar
    ''' <summary>
    ''' Members take implicit values 0, 1, 2 in order, so reordering or inserting changes their
    ''' numbers.
    ''' </summary>
    Public Enum FormModeEnum
        fmSchedule
        fmReschedule
        fmMissed
        Schedule = fmSchedule
        Reschedule = fmReschedule
    End Enum

    Public Enum AppointmentReportTypeEnum
        arKeptVsMissedReport
        arClassAttendanceReport
        arUpcomingAppointmentsReport
        arUpcomingHighRiskApptsReport
        arBreastfeedingWomenPendingPeerCounselor
        ''' <summary>
        ''' For example, UpcomingAppointmentsReport equals arUpcomingAppointmentsReport, which is 2,
        ''' so both names convert to the same integer.
        ''' </summary>
        KeptVsMissedAppointmentReport = arKeptVsMissedReport
        UpcomingAppointmentsReport = arUpcomingAppointmentsReport
        UpcomingHighRiskAppointmentsReport = arUpcomingHighRiskApptsReport
    End Enum

    Public Enum AppointmentNoticeReportTypeEnum
        anrMissed
        anrNotice
        anrQueued
        anrSingleMissed
        Missed = anrMissed
        Queued = anrQueued
    End Enum

End Namespace
