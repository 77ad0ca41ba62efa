' Fills sixteen identical-name pairs after passing the same base names as
' PendingTerminationNoticeReportMapping. It has fewer pairs than that file: it omits the
' termination date and reason, StateWicId spelled that way, and ServiceSiteName, and it orders the
' pairs differently.
Imports WIC.Reporting

Public Class PendingTerminationNoticeAddressLabelReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("PendingNotice_ttx", "PendingTerminationNoticeListItem")
        ' Bound 15 yields sixteen slots, indexes 0 to 15.
        TTXFieldMappings = New TTXFieldMapping(15) {}
        TTXFieldMappings(0) = New TTXFieldMapping("AgencyId", "AgencyId")
        TTXFieldMappings(1) = New TTXFieldMapping("AgencyName", "AgencyName")
        TTXFieldMappings(2) = New TTXFieldMapping("AgencyAddress", "AgencyAddress")
        TTXFieldMappings(3) = New TTXFieldMapping("AgencyCity", "AgencyCity")
        ' AgencyZip sits at index 4 here but at index 7 in PendingTerminationNoticeReportMapping,
        ' so the slot positions are not shared between the two lists.
        TTXFieldMappings(4) = New TTXFieldMapping("AgencyZip", "AgencyZip")
        TTXFieldMappings(5) = New TTXFieldMapping("AgencyTelephone", "AgencyTelephone")
        TTXFieldMappings(6) = New TTXFieldMapping("HouseholdId", "HouseholdId")
        TTXFieldMappings(7) = New TTXFieldMapping("Address", "Address")
        TTXFieldMappings(8) = New TTXFieldMapping("State", "State")
        TTXFieldMappings(9) = New TTXFieldMapping("Zip", "Zip")
        TTXFieldMappings(10) = New TTXFieldMapping("City", "City")
        TTXFieldMappings(11) = New TTXFieldMapping("FirstName", "FirstName")
        TTXFieldMappings(12) = New TTXFieldMapping("LastName", "LastName")
        TTXFieldMappings(13) = New TTXFieldMapping("MiddleInitial", "MiddleInitial")
        TTXFieldMappings(14) = New TTXFieldMapping("StatewicId", "StatewicId")
        TTXFieldMappings(15) = New TTXFieldMapping("ServiceSiteId", "ServiceSiteId")
    End Sub

End Class
