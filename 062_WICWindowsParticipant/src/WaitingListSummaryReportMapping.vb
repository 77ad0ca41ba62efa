' Fills ten identical-name pairs. It shares the second base name with
' WaitingPrioritySubReportMapping and contains all six of that file's pairs, plus clinic and
' agency identifiers and names.
Imports WIC.Reporting

Public Class WaitingListSummaryReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("WaitingListSummary_TTX", "WaitingPriorityListItem")
        ' Bound 9 allocates ten slots, indexes 0 to 9.
        TTXFieldMappings = New TTXFieldMapping(9) {}
        TTXFieldMappings(0) = New TTXFieldMapping("ClinicName", "ClinicName")
        TTXFieldMappings(1) = New TTXFieldMapping("Priority", "Priority")
        ' The Total pairs run N, B, P, I, C here, the same order as
        ' WaitingPrioritySubReportMapping but not the same as the insurance mappings.
        TTXFieldMappings(2) = New TTXFieldMapping("TotalN", "TotalN")
        TTXFieldMappings(3) = New TTXFieldMapping("TotalB", "TotalB")
        TTXFieldMappings(4) = New TTXFieldMapping("TotalP", "TotalP")
        TTXFieldMappings(5) = New TTXFieldMapping("TotalI", "TotalI")
        TTXFieldMappings(6) = New TTXFieldMapping("TotalC", "TotalC")
        TTXFieldMappings(7) = New TTXFieldMapping("ClinicId", "ClinicId")
        TTXFieldMappings(8) = New TTXFieldMapping("AgencyId", "AgencyId")
        TTXFieldMappings(9) = New TTXFieldMapping("AgencyName", "AgencyName")
    End Sub

End Class
