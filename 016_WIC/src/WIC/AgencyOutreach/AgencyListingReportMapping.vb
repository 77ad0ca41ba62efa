' Maps outreach agency data onto the listing report's TTX table through nine named field pairs.
Imports WIC.Reporting

Namespace WIC.AgencyOutreach
Public Class AgencyListingReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("OutreachAgency_ttx", "OutreachAgency")
        ' The first name of each pair sits on the same side as the first constructor argument; two
        ' pairs rename, CountyName to County and AgencyName to OrganizationName, while the rest,
        ' including CreateUserId, keep one name on both sides.
        MyBase.TTXFieldMappings = New TTXFieldMapping() {New TTXFieldMapping("CountyName", "County"), _
                                                         New TTXFieldMapping("AgencyName", "OrganizationName"), _
                                                         New TTXFieldMapping("ContactName", "ContactName"), _
                                                         New TTXFieldMapping("Telephone", "Telephone"), _
                                                         New TTXFieldMapping("Address", "Address"), _
                                                         New TTXFieldMapping("City", "City"), _
                                                         New TTXFieldMapping("StateCode", "StateCode"), _
                                                         New TTXFieldMapping("ZipCode", "ZipCode"), _
                                                         New TTXFieldMapping("CreateUserId", "CreateUserId")}
    End Sub
End Class
End Namespace
