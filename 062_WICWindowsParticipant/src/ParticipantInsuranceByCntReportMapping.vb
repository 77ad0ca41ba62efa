' Fills nine identical-name pairs after the base call. It passes the same second base name as
' ParticipantInsurancebyTypeReportMapping but a different first name, and it adds County and
' ClinicId to that file's seven pairs.
Imports WIC.Reporting

Public Class ParticipantInsuranceByCntReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("ParticipantInsuranceByCnt_TTX", "ParticipantInsuranceListItem")
        ' Bound 8 gives nine slots, indexes 0 to 8.
        TTXFieldMappings = New TTXFieldMapping(8) {}
        TTXFieldMappings(0) = New TTXFieldMapping("ClinicName", "ClinicName")
        TTXFieldMappings(1) = New TTXFieldMapping("County", "County")
        TTXFieldMappings(2) = New TTXFieldMapping("InsuranceType", "InsuranceType")
        TTXFieldMappings(3) = New TTXFieldMapping("TotalP", "TotalP")
        TTXFieldMappings(4) = New TTXFieldMapping("TotalB", "TotalB")
        TTXFieldMappings(5) = New TTXFieldMapping("TotalN", "TotalN")
        TTXFieldMappings(6) = New TTXFieldMapping("TotalI", "TotalI")
        TTXFieldMappings(7) = New TTXFieldMapping("TotalC", "TotalC")
        TTXFieldMappings(8) = New TTXFieldMapping("ClinicId", "ClinicId")
    End Sub

End Class
