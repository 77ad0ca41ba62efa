' Passes the same two base names and fills the same eighteen identical-name pairs, in the same
' order, as NonParticipationAddressLabelsReportMapping. The two lists are separate copies, so
' editing one leaves the other unchanged.
Imports WIC.Reporting

Public Class NonParticipationReminderLetterReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("NonParticipationRemainderNotice_ttx", "NonParticipationRemainderNoticeListItem")
        ' The bound of 17 allocates slots 0 to 17, one for each assignment below. The bound and
        ' the highest index must move together.
        TTXFieldMappings = New TTXFieldMapping(17) {}
        TTXFieldMappings(0) = New TTXFieldMapping("AgencyId", "AgencyId")
        TTXFieldMappings(1) = New TTXFieldMapping("AgencyName", "AgencyName")
        TTXFieldMappings(2) = New TTXFieldMapping("AgencyAddress", "AgencyAddress")
        TTXFieldMappings(3) = New TTXFieldMapping("AgencyCity", "AgencyCity")
        TTXFieldMappings(4) = New TTXFieldMapping("AgencyState", "AgencyState")
        TTXFieldMappings(5) = New TTXFieldMapping("AgencyZip", "AgencyZip")
        TTXFieldMappings(6) = New TTXFieldMapping("AgencyTelephone", "AgencyTelephone")
        TTXFieldMappings(7) = New TTXFieldMapping("HouseholdId", "HouseholdId")
        TTXFieldMappings(8) = New TTXFieldMapping("Address", "Address")
        TTXFieldMappings(9) = New TTXFieldMapping("State", "State")
        TTXFieldMappings(10) = New TTXFieldMapping("Zip", "Zip")
        TTXFieldMappings(11) = New TTXFieldMapping("City", "City")
        TTXFieldMappings(12) = New TTXFieldMapping("FirstName", "FirstName")
        TTXFieldMappings(13) = New TTXFieldMapping("LastName", "LastName")
        TTXFieldMappings(14) = New TTXFieldMapping("MiddleInitial", "MiddleInitial")
        TTXFieldMappings(15) = New TTXFieldMapping("StatewicId", "StatewicId")
        TTXFieldMappings(16) = New TTXFieldMapping("ServiceSiteId", "ServiceSiteId")
        TTXFieldMappings(17) = New TTXFieldMapping("ServiceSiteName", "ServiceSiteName")
    End Sub

End Class
