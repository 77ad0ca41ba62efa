' Fills six name pairs, identical to slots 12 to 15 and 20 to 21 of
' ParticipantHighRiskReportMapping, under different base names.
Imports WIC.Reporting

Public Class ParticipantsHighRiskSummaryMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("ParticipantHighRiskSummary", "ParticipantsHighRiskSummaryItem")
        ' Bound 5 means six slots, indexes 0 to 5.
        TTXFieldMappings = New TTXFieldMapping(5) {}
        TTXFieldMappings(0) = New TTXFieldMapping("AGENCYID", "AgencyID")
        TTXFieldMappings(1) = New TTXFieldMapping("NAME", "AgencyName")
        TTXFieldMappings(2) = New TTXFieldMapping("CLINICID", "ClinicID")
        TTXFieldMappings(3) = New TTXFieldMapping("SERVICESITENAME", "ClinicName")
        TTXFieldMappings(4) = New TTXFieldMapping("NumWithAppt", "ParticipantsWithAppointment")
        TTXFieldMappings(5) = New TTXFieldMapping("NumWOAppt", "ParticipantsWithoutAppointment")
    End Sub

End Class
