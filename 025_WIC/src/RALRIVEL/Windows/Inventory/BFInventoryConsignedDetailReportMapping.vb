' Describes how the consigned breastfeeding inventory detail data lines up with a report table.
' The constructor hands the base TTXTableMapping two fixed strings and then fills TTXFieldMappings
' with fifteen name pairs. The class has no other state and no other members, so what is done with
' these values is decided by the base class.
Imports RALRIVEL.Reporting


Namespace WIC.Windows.Inventory
    Public Class BFInventoryConsignedDetailReportMapping
        Inherits TTXTableMapping

#Region " Constructors "

        Public Sub New()
            ' The first string ends in _ttx and the second is a plural list name. Both must match
            ' what the base class and the report expect, because nothing here checks them.
            MyBase.New("BFInventoryConsignedDetail_ttx", "BFInventoryConsignedReportListItems")

            ' Fourteen pairs repeat the same name twice. Only the SubClassTypeDescription pair
            ' links two different names, SubClassTypeDescription and SubClassUseTypeDescription,
            ' so renaming either side means editing that pair.
            TTXFieldMappings = New TTXFieldMapping() { _
                                                          New TTXFieldMapping("ProductId", "ProductId"), _
                                                          New TTXFieldMapping("UnitsOnHand", "UnitsOnHand"), _
                                                          New TTXFieldMapping("ConsignedDate", "ConsignedDate"), _
                                                          New TTXFieldMapping("ConsignedUnits", "ConsignedUnits"), _
                                                         New TTXFieldMapping("ManufacturerName", "ManufacturerName"), _
                                                          New TTXFieldMapping("Brand", "Brand"), _
                                                          New TTXFieldMapping("BrandType", "BrandType"), _
                                                          New TTXFieldMapping("SubClassUseCode", "SubClassUseCode"), _
                                                          New TTXFieldMapping("SubClassUseType", "SubClassUseType"), _
                                                           New TTXFieldMapping("SubClassUseDescription", "SubClassUseDescription"), _
                                                          New TTXFieldMapping("SubClassTypeDescription", "SubClassUseTypeDescription"), _
                                                          New TTXFieldMapping("AgencyId", "AgencyId"), _
                                                          New TTXFieldMapping("AgencyName", "AgencyName"), _
                                                          New TTXFieldMapping("ServiceSiteId", "ServiceSiteId"), _
                                                          New TTXFieldMapping("ServiceSiteName", "ServiceSiteName") _
                                                        }


        End Sub

#End Region

    End Class
End Namespace
