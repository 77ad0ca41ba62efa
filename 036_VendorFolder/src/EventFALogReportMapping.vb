' Describes how the vendor profile report's Event_Log sub-report reads EventFALogListItem data:
' the base call takes the names EventLog and EventFALogListItem, and the field list pairs each
' report field with an item property.
Imports WIC.Reporting

Public Class EventFALogReportMapping
    Inherits WIC.Reporting.TTXTableMapping
    Public Sub New()
        MyBase.New("EventLog", "EventFALogListItem")
        ' Both names in each pair must stay in step with the report and the item type; for
        ' example, FAStartDate takes FollowupStartDate and CFAParentID takes ParentFAId.
        Me.TTXFieldMappings = New TTXFieldMapping() { _
             New TTXFieldMapping("EventID", "EventId"), _
             New TTXFieldMapping("EventStartDate", "EventStartDate"), _
             New TTXFieldMapping("EventSanctionPoints", "EventSanctionPoints"), _
             New TTXFieldMapping("REFDEventType", "EventType"), _
             New TTXFieldMapping("FAFollowupActivityID", "FollowupId"), _
             New TTXFieldMapping("FAStartDate", "FollowupStartDate"), _
             New TTXFieldMapping("FASanctionPoints", "FollowupSanctionPoints"), _
             New TTXFieldMapping("REFDFAType", "FollowupType"), _
             New TTXFieldMapping("CFAParentID", "ParentFAId"), _
             New TTXFieldMapping("CFAFollowupActivityID", "ChildFAId"), _
             New TTXFieldMapping("CFAStartDate", "ChildFAStartDate"), _
             New TTXFieldMapping("CFASanctionPoints", "ChildFASanctionPoints"), _
             New TTXFieldMapping("REFDCFAType", "ChildFAType"), _
             New TTXFieldMapping("NbrToIndent", "NumberToIndent"), _
             New TTXFieldMapping("EventDescription", "EventDescription"), _
             New TTXFieldMapping("FADescription", "FollowupDescription")}

    End Sub
End Class
