' Maps a single pair, StateWicId to itself, under its own base names.
Imports WIC.Reporting

Public Class WaitingListActivationNoticeReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("WaitingListActivationReport_ttx", "WaitingListActivationListItem")
        ' Bound 0 is one slot, index 0.
        TTXFieldMappings = New TTXFieldMapping(0) {}
        TTXFieldMappings(0) = New TTXFieldMapping("StateWicId", "StateWicId")
    End Sub

End Class
