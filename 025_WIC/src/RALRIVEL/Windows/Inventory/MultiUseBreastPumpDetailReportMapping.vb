' Lines up multi-use breast pump detail list items with the MultiuseBreastpumpDetailList_TTX table
' through twelve name pairs set in the constructor. MultiUseBreastPumpDetailReportDefinition
' creates one of these for each report it builds.
Imports RALRIVEL.Reporting

Namespace WIC.Windows.Inventory
    Public Class MultiUseBreastPumpDetailReportMapping
        Inherits TTXTableMapping

#Region " Constructors "

        ''' <summary>
        ''' Create mapping to "rptMultiuseBreastpumpDetailList.rpt" report.
        ''' </summary>
        Public Sub New()
            ' The second string is the singular of MultiuseBreastpumpDetailListItems, the data
            ' type the definition attaches.
            MyBase.New("MultiuseBreastpumpDetailList_TTX", "MultiuseBreastpumpDetailListItem")

            ' Ten pairs repeat one name. Two pairs link different names: SubClassUse with
            ' SubClassUseCode, and SubClassType with SubClassUseType. Those two pairs must be
            ' edited as pairs when either name changes.
            TTXFieldMappings = New TTXFieldMapping() { _
                                                    New TTXFieldMapping("ServiceSiteId", "ServiceSiteId"), _
                                                    New TTXFieldMapping("ServiceSiteName", "ServiceSiteName"), _
                                                    New TTXFieldMapping("AgencyId", "AgencyId"), _
                                                    New TTXFieldMapping("AgencyName", "AgencyName"), _
                                                    New TTXFieldMapping("BreastPumpId", "BreastPumpId"), _
                                                    New TTXFieldMapping("ManufacturerName", "ManufacturerName"), _
                                                    New TTXFieldMapping("Brand", "Brand"), _
                                                    New TTXFieldMapping("BrandType", "BrandType"), _
                                                    New TTXFieldMapping("SubClassUse", "SubClassUseCode"), _
                                                    New TTXFieldMapping("SubClassType", "SubClassUseType"), _
                                                    New TTXFieldMapping("Status", "Status"), _
                                                    New TTXFieldMapping("InventoryStatus", "InventoryStatus") _
                                                  }

        End Sub

#End Region

    End Class
End Namespace
