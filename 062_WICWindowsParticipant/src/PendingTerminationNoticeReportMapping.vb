' Fills nineteen identical-name pairs under the same base names as
' PendingTerminationNoticeAddressLabelReportMapping. This list adds the pending termination date
' and reason and ServiceSiteName, and it spells one name "StateWicId" where the label mapping uses
' "StatewicId".
Imports WIC.Reporting

Public Class PendingTerminationNoticeReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("PendingNotice_ttx", "PendingTerminationNoticeListItem")
        ' Bound 18 gives nineteen slots, indexes 0 to 18.
        TTXFieldMappings = New TTXFieldMapping(18) {}
        TTXFieldMappings(0) = New TTXFieldMapping("StateWicId", "StateWicId")
        TTXFieldMappings(1) = New TTXFieldMapping("PendingTerminationDate", "PendingTerminationDate")
        TTXFieldMappings(2) = New TTXFieldMapping("PendingTerminationReason", "PendingTerminationReason")
        TTXFieldMappings(3) = New TTXFieldMapping("ServiceSiteId", "ServiceSiteId")
        TTXFieldMappings(4) = New TTXFieldMapping("AgencyId", "AgencyId")
        TTXFieldMappings(5) = New TTXFieldMapping("AgencyName", "AgencyName")
        TTXFieldMappings(6) = New TTXFieldMapping("AgencyAddress", "AgencyAddress")
        ' AgencyZip comes before AgencyCity here, the reverse of the label mapping's order.
        TTXFieldMappings(7) = New TTXFieldMapping("AgencyZip", "AgencyZip")
        TTXFieldMappings(8) = New TTXFieldMapping("AgencyCity", "AgencyCity")
        TTXFieldMappings(9) = New TTXFieldMapping("AgencyTelephone", "AgencyTelephone")
        TTXFieldMappings(10) = New TTXFieldMapping("HouseholdId", "HouseholdId")
        TTXFieldMappings(11) = New TTXFieldMapping("Address", "Address")
        TTXFieldMappings(12) = New TTXFieldMapping("State", "State")
        TTXFieldMappings(13) = New TTXFieldMapping("Zip", "Zip")
        TTXFieldMappings(14) = New TTXFieldMapping("City", "City")
        TTXFieldMappings(15) = New TTXFieldMapping("FirstName", "FirstName")
        TTXFieldMappings(16) = New TTXFieldMapping("LastName", "LastName")
        TTXFieldMappings(17) = New TTXFieldMapping("MiddleInitial", "MiddleInitial")
        TTXFieldMappings(18) = New TTXFieldMapping("ServiceSiteName", "ServiceSiteName")
    End Sub

End Class
