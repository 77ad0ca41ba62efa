' Builds a twelve-pair column map for one report, passing two names to the TTXTableMapping base
' and storing the filled TTXFieldMapping array in TTXFieldMappings.
Imports WIC.Reporting

Public Class OutreachAgencyListingMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        MyBase.New("OutreachAgency_TTX", "OutreachAgencyListItem")

        ' Bound 11 gives twelve slots, indices 0 to 11.
        Dim lMapping(11) As WIC.Reporting.TTXFieldMapping

        ' CountyName pairs with County, one of the few pairs whose names differ.
        lMapping(0) = New WIC.Reporting.TTXFieldMapping("CountyName", "County")
        lMapping(1) = New WIC.Reporting.TTXFieldMapping("AGENCYNAME", "AgencyName")
        lMapping(2) = New WIC.Reporting.TTXFieldMapping("ORGANIZATIONNAME", "OrganizationName")
        lMapping(3) = New WIC.Reporting.TTXFieldMapping("ContactName", "ContactName")
        lMapping(4) = New WIC.Reporting.TTXFieldMapping("Address1", "Address1")
      lMapping(5) = New WIC.Reporting.TTXFieldMapping("Address2", "Address2")
      lMapping(6) = New WIC.Reporting.TTXFieldMapping("Telephone1", "Telephone1")
      lMapping(7) = New WIC.Reporting.TTXFieldMapping("Telephone2", "Telephone2")
        lMapping(8) = New WIC.Reporting.TTXFieldMapping("City", "City")
        lMapping(9) = New WIC.Reporting.TTXFieldMapping("StateCode", "StateCode")
        lMapping(10) = New WIC.Reporting.TTXFieldMapping("ZipCode", "ZipCode")
        lMapping(11) = New WIC.Reporting.TTXFieldMapping("CreateUserId", "CreateUserId")

        Me.TTXFieldMappings = lMapping

    End Sub

End Class
