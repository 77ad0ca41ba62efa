' Maps outreach agency data onto the address label report's TTX table, naming the table pair and
' six fields whose names match on both sides.
Imports WIC.Reporting

Namespace WIC.AgencyOutreach
Public Class AgencyLabelsReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("OutreachAddressLabel_TTX", "OutreachAgency")
        ' Each pair names the same field twice, so label columns carry the agency member names
        ' unchanged.
        MyBase.TTXFieldMappings = New TTXFieldMapping() {New TTXFieldMapping("OrganizationName", "OrganizationName"), _
                                                         New TTXFieldMapping("ContactName", "ContactName"), _
                                                         New TTXFieldMapping("Address", "Address"), _
                                                         New TTXFieldMapping("City", "City"), _
                                                         New TTXFieldMapping("StateCode", "StateCode"), _
                                                         New TTXFieldMapping("ZipCode", "ZipCode")}
    End Sub
End Class
End Namespace
