' Builds a fixed table mapping for the authorized vendors report: the base constructor receives
' two names, then fourteen field mappings are assigned for the vendor, agency, address, enrollment
' date, WIC contact and telephone values.
Imports Wic.Reporting

Public Class AuthorizedVendorsReportMappings
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("AuthorizedVendors_ttx", "AuthorizedVendorListItem")
        ' Both arguments of every pair are the same name here, so a rename on one side must change
        ' only that argument; the mappings are assigned as one new array.
        TTXFieldMappings = New TTXFieldMapping() _
            {New TTXFieldMapping("VendorId", "VendorId"), _
        New TTXFieldMapping("AgencyId", "AgencyId"), _
        New TTXFieldMapping("AgencyName", "AgencyName"), _
        New TTXFieldMapping("VendorName", "VendorName"), _
        New TTXFieldMapping("PhysicalAddress1", "PhysicalAddress1"), _
        New TTXFieldMapping("PhysicalAddress2", "PhysicalAddress2"), _
        New TTXFieldMapping("PhysicalCity", "PhysicalCity"), _
        New TTXFieldMapping("PhysicalZipCode", "PhysicalZipCode"), _
        New TTXFieldMapping("EnrollmentDate", "EnrollmentDate"), _
        New TTXFieldMapping("WicContactTitle", "WicContactTitle"), _
        New TTXFieldMapping("WicContactFirstName", "WicContactFirstName"), _
        New TTXFieldMapping("WicContactLastName", "WicContactLastName"), _
        New TTXFieldMapping("WicContactSalutation", "WicContactSalutation"), _
        New TTXFieldMapping("Telephone", "Telephone") _
        }
    End Sub

End Class
