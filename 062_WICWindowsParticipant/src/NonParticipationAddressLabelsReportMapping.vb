' Builds the fixed list of name pairs for one report table. The constructor passes two names to
' the TTXTableMapping base constructor, then allocates TTXFieldMappings and fills every slot in
' index order. In every pair here, both sides use the same name. The base call has to stay first,
' because Visual Basic requires MyBase.New to be the constructor's first statement.
Imports WIC.Reporting

Public Class NonParticipationAddressLabelsReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("NonParticipationRemainderNotice_ttx", "NonParticipationRemainderNoticeListItem")
        ' An upper bound of 17 gives eighteen slots, indexes 0 to 17. To add a pair, raise the
        ' bound first; otherwise assigning index 18 throws IndexOutOfRangeException, and any slot
        ' left unassigned stays Nothing.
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
