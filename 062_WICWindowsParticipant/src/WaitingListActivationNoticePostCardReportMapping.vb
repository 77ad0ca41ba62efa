' Fills four identical-name pairs, all of which also appear in
' WaitingListActivationNoticeLetterReportMapping, under the same base names.
Imports WIC.Reporting

Public Class WaitingListActivationNoticePostCardReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("WaitingListActivationListNoticeLetter_TTX_ttx", "WaitingListActivationListItem")
        ' Bound 3 makes four slots, indexes 0 to 3.
        TTXFieldMappings = New TTXFieldMapping(3) {}
        TTXFieldMappings(0) = New TTXFieldMapping("FirstName", "FirstName")
        TTXFieldMappings(1) = New TTXFieldMapping("StateWicId", "StateWicId")
        TTXFieldMappings(2) = New TTXFieldMapping("ActivationDate", "ActivationDate")
        TTXFieldMappings(3) = New TTXFieldMapping("AgencyTelephone", "AgencyTelephone")
    End Sub

End Class
