''' <summary>
''' Maps XferHistoryListItem data onto the ParticipantTransferHistory_ttx table through six field
''' pairs; five of them join different names, such as TransferDateTime with XferDateTime or STAFFID
''' with StaffID, so renaming either side means updating its pair.
''' </summary>
Public Class XferHistoryReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Public Sub New()
        MyBase.New("ParticipantTransferHistory_ttx", "XferHistoryListItem")
        MyBase.TTXFieldMappings = New WIC.Reporting.TTXFieldMapping() _
            { _
                New WIC.Reporting.TTXFieldMapping("TransferDateTime", "XferDateTime"), _
                New WIC.Reporting.TTXFieldMapping("StateWICID", "StateWICID"), _
                New WIC.Reporting.TTXFieldMapping("PartName", "Participant"), _
                New WIC.Reporting.TTXFieldMapping("FromAgSS", "XferFrom"), _
                New WIC.Reporting.TTXFieldMapping("ToAgSS", "XferTo"), _
                New WIC.Reporting.TTXFieldMapping("STAFFID", "StaffID") _
            }
    End Sub
End Class
