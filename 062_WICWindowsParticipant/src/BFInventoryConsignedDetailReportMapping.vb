' Describes how a consigned breastfeeding-inventory detail source lines up with the
' BFInventoryConsignedDetail_ttx report table, field by field. The base class receives both names.
' The filled array is stored in TTXFieldMappings at the end of construction.
Imports WIC.Reporting

Public Class BFInventoryConsignedDetailReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("BFInventoryConsignedDetail_ttx", "BFInventoryConsignedReportListItems")

        'Define the schema
        Dim fields(14) As TTXFieldMapping
        ' The bound of 14 gives fifteen slots, 0 to 14, and all of them are filled below.
        fields(0) = New TTXFieldMapping("ProductId", "ProductId")
        fields(1) = New TTXFieldMapping("UnitsOnHand", "UnitsOnHand")
        fields(2) = New TTXFieldMapping("ConsignedDate", "ConsignedDate")
        fields(3) = New TTXFieldMapping("ConsignedUnits", "ConsignedUnits")
        fields(4) = New TTXFieldMapping("ManufacturerName", "ManufacturerName")
        fields(5) = New TTXFieldMapping("Brand", "Brand")
        fields(6) = New TTXFieldMapping("BrandType", "BrandType")
        fields(7) = New TTXFieldMapping("SubClassUseCode", "SubClassUseCode")
        ' Array slots, not statement order, set the field order, so SubClassUseType still sits at
        ' index 8 even though slot 9 is written first.
        fields(9) = New TTXFieldMapping("SubClassUseDescription", "SubClassUseDescription")
        fields(8) = New TTXFieldMapping("SubClassUseType", "SubClassUseType")
        ' This is the only pair whose two names differ (SubClassTypeDescription and
        ' SubClassUseTypeDescription), so each side must be renamed on its own.
        fields(10) = New TTXFieldMapping("SubClassTypeDescription", "SubClassUseTypeDescription")
        fields(11) = New TTXFieldMapping("AgencyId", "AgencyId")
        fields(12) = New TTXFieldMapping("AgencyName", "AgencyName")
        fields(13) = New TTXFieldMapping("ServiceSiteId", "ServiceSiteId")
        fields(14) = New TTXFieldMapping("ServiceSiteName", "ServiceSiteName")
        TTXFieldMappings = fields

    End Sub
End Class
