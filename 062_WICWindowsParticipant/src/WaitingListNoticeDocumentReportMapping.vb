' Maps only StateWicId to itself under two base names used by no other file here.
Imports WIC.Reporting

Public Class WaitingListNoticeDocumentReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("WaitingListNoticeDocument_ttx", "WaitingListItem")
        ' Bound 0 allocates exactly one slot.
        TTXFieldMappings = New TTXFieldMapping(0) {}
        TTXFieldMappings(0) = New TTXFieldMapping("StateWicId", "StateWicId")
    End Sub

End Class
