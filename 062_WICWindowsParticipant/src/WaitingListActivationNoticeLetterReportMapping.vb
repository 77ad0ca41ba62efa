' Passes two base names and fills fourteen identical-name pairs. The second base name is shared
' with the postcard, activation-report and address-label mappings. The postcard's four pairs all
' appear here, and slots 4 to 11 hold the same eight pairs as the address-label mapping, in a
' different order.
Imports WIC.Reporting

Public Class WaitingListActivationNoticeLetterReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("WaitingListActivationListNoticeLetter_TTX_ttx", "WaitingListActivationListItem")
        ' Bound 13 allocates fourteen slots, indexes 0 to 13.
        TTXFieldMappings = New TTXFieldMapping(13) {}
        TTXFieldMappings(0) = New TTXFieldMapping("AgencyName", "AgencyName")
        TTXFieldMappings(1) = New TTXFieldMapping("AgencyAddress", "AgencyAddress")
        TTXFieldMappings(2) = New TTXFieldMapping("AgencyCity", "AgencyCity")
        TTXFieldMappings(3) = New TTXFieldMapping("AgencyZip", "AgencyZip")
        TTXFieldMappings(4) = New TTXFieldMapping("FirstName", "FirstName")
        TTXFieldMappings(5) = New TTXFieldMapping("MiddleInitial", "MiddleInitial")
        TTXFieldMappings(6) = New TTXFieldMapping("LastName", "LastName")
        TTXFieldMappings(7) = New TTXFieldMapping("StateWicId", "StateWicId")
        ' Unlike PendingCertificationsReportMapping, the Household names here keep their prefix on
        ' both sides.
        TTXFieldMappings(8) = New TTXFieldMapping("HouseholdAddress", "HouseholdAddress")
        TTXFieldMappings(9) = New TTXFieldMapping("HouseholdCity", "HouseholdCity")
        TTXFieldMappings(10) = New TTXFieldMapping("HouseholdState", "HouseholdState")
        TTXFieldMappings(11) = New TTXFieldMapping("HouseholdZip", "HouseholdZip")
        TTXFieldMappings(12) = New TTXFieldMapping("ActivationDate", "ActivationDate")
        TTXFieldMappings(13) = New TTXFieldMapping("AgencyTelephone", "AgencyTelephone")
    End Sub

End Class
