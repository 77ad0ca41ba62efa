' Fills seven identical-name pairs: ClinicName, InsuranceType and five Total entries.
' ParticipantInsuranceByCntReportMapping repeats all seven, in a different order.
Imports WIC.Reporting

Public Class ParticipantInsurancebyTypeReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("ParticipantInsuranceByType_TTX", "ParticipantInsuranceListItem")
        ' Bound 6 makes seven slots, indexes 0 to 6, matching the assignments below.
        TTXFieldMappings = New TTXFieldMapping(6) {}
        TTXFieldMappings(0) = New TTXFieldMapping("ClinicName", "ClinicName")
        TTXFieldMappings(1) = New TTXFieldMapping("InsuranceType", "InsuranceType")
        TTXFieldMappings(2) = New TTXFieldMapping("TotalP", "TotalP")
        TTXFieldMappings(3) = New TTXFieldMapping("TotalB", "TotalB")
        TTXFieldMappings(4) = New TTXFieldMapping("TotalN", "TotalN")
        TTXFieldMappings(5) = New TTXFieldMapping("TotalI", "TotalI")
        TTXFieldMappings(6) = New TTXFieldMapping("TotalC", "TotalC")
    End Sub

End Class
