' Tells the reporting base class how breast pump inventory list items line up with the
' BreastPumpInventory_TTX table. BreastPumpInventoryReportDefinition creates one of these for
' every report it defines, whichever of its two data collections it attaches. The same sixteen
' pairs therefore serve both the detail and summary data.
Imports RALRIVEL.Reporting
Namespace WIC.Windows.Inventory
    Public Class BreastPumpInventoryReportMapping
        Inherits TTXTableMapping

#Region " Constructors "

        ''' <summary>
        ''' Create a report mapping.
        ''' </summary>
        Public Sub New()
            ' The second string is the singular of BPInventoryReportListItems, the type the
            ' definition passes as data for either flag value.
            MyBase.New("BreastPumpInventory_TTX", "BPInventoryReportListItem")
            ' Every pair uses one name on both sides, spelled exactly as written. This includes
            ' the capital ID in ProductID and AgencyID, unlike the Id spelling used by the other
            ' mappings here. Changing a name's spelling on only one side of a pair would make its
            ' two strings differ.
            TTXFieldMappings = New TTXFieldMapping() { _
                                                       New TTXFieldMapping("ProductID", "ProductID"), _
                                                       New TTXFieldMapping("AgencyID", "AgencyID"), _
                                                       New TTXFieldMapping("AgencyName", "AgencyName"), _
                                                       New TTXFieldMapping("ServiceSiteId", "ServiceSiteId"), _
                                                       New TTXFieldMapping("ServiceSiteName", "ServiceSiteName"), _
                                                       New TTXFieldMapping("ManufacturerName", "ManufacturerName"), _
                                                       New TTXFieldMapping("Brand", "Brand"), _
                                                       New TTXFieldMapping("BrandType", "BrandType"), _
                                                       New TTXFieldMapping("SubClassUseCode", "SubClassUseCode"), _
                                                       New TTXFieldMapping("SubClassUseType", "SubClassUseType"), _
                                                       New TTXFieldMapping("SubClassUseDescription", "SubClassUseDescription"), _
                                                       New TTXFieldMapping("SubClassTypeDescription", "SubClassTypeDescription"), _
                                                       New TTXFieldMapping("TransactionDate", "TransactionDate"), _
                                                       New TTXFieldMapping("UnitsConsigned", "UnitsConsigned"), _
                                                       New TTXFieldMapping("UnitsIssued", "UnitsIssued"), _
                                                       New TTXFieldMapping("UnitsLoaned", "UnitsLoaned") _
                                                       }
        End Sub

#End Region

    End Class
End Namespace
