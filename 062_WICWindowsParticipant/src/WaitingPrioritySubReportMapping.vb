' Fills six identical-name pairs, Priority and five Total entries, under base names distinct from
' the summary mapping's first name.
Imports WIC.Reporting

Public Class WaitingPrioritySubReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("WaitingPriority_TTX", "WaitingPriorityListItem")
        ' Bound 5 means six slots, indexes 0 to 5, matching the assignments below.
        TTXFieldMappings = New TTXFieldMapping(5) {}
        TTXFieldMappings(0) = New TTXFieldMapping("Priority", "Priority")
        TTXFieldMappings(1) = New TTXFieldMapping("TotalN", "TotalN")
        TTXFieldMappings(2) = New TTXFieldMapping("TotalB", "TotalB")
        TTXFieldMappings(3) = New TTXFieldMapping("TotalP", "TotalP")
        TTXFieldMappings(4) = New TTXFieldMapping("TotalI", "TotalI")
        TTXFieldMappings(5) = New TTXFieldMapping("TotalC", "TotalC")
    End Sub

End Class
