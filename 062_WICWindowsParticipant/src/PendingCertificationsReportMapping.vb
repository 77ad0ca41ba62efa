' Gives the base constructor two names and fills seventeen name pairs. Several first names carry a
' Household prefix that their partners drop, so the two sides cannot be assumed equal when pairs
' are edited.
Imports WIC.Reporting

Public Class PendingCertificationsReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("PendingCertification_ttx", "PendingCertificationListItem")
        ' Bound 16 allocates seventeen slots, indexes 0 to 16.
        TTXFieldMappings = New TTXFieldMapping(16) {}
        TTXFieldMappings(0) = New TTXFieldMapping("ServiceSiteId", "ServiceSiteId")
        TTXFieldMappings(1) = New TTXFieldMapping("HouseholdId", "HouseholdId")
        TTXFieldMappings(2) = New TTXFieldMapping("StateWicId", "StateWicId")
        TTXFieldMappings(3) = New TTXFieldMapping("FirstName", "FirstName")
        TTXFieldMappings(4) = New TTXFieldMapping("MiddleInitial", "MiddleInitial")
        TTXFieldMappings(5) = New TTXFieldMapping("LastName", "LastName")
        ' Slots 6 to 9 pair "HouseholdAddress", "HouseholdCity", "HouseholdState" and
        ' "HouseholdZip" with plain "Address", "City", "State" and "Zip".
        TTXFieldMappings(6) = New TTXFieldMapping("HouseholdAddress", "Address")
        TTXFieldMappings(7) = New TTXFieldMapping("HouseholdCity", "City")
        TTXFieldMappings(8) = New TTXFieldMapping("HouseholdState", "State")
        TTXFieldMappings(9) = New TTXFieldMapping("HouseholdZip", "Zip")
        TTXFieldMappings(10) = New TTXFieldMapping("CertStartDate", "CertStartDate")
        ' The two sides differ in spelling and letter case ("IncomepleteReason" versus
        ' "InCompleteReason"), so each string is its own literal.
        TTXFieldMappings(11) = New TTXFieldMapping("IncomepleteReason", "InCompleteReason")
        TTXFieldMappings(12) = New TTXFieldMapping("AppointmentDate", "AppointmentDate")
        TTXFieldMappings(13) = New TTXFieldMapping("ServiceSiteName", "ServiceSiteName")
        TTXFieldMappings(14) = New TTXFieldMapping("AgencyId", "AgencyId")
        TTXFieldMappings(15) = New TTXFieldMapping("AgencyName", "AgencyName")
        TTXFieldMappings(16) = New TTXFieldMapping("TelephoneNo", "TelephoneNo")
    End Sub

End Class
