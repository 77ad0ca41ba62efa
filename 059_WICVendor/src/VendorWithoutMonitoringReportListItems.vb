' Typed collection of vendor-without-monitoring report rows; the default indexer casts each stored
' element to VendorWithoutMonitoringReportListItem.
Imports DRALENIA.BPDS

Public Class VendorWithoutMonitoringReportListItems
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As VendorWithoutMonitoringReportListItem
        Get
            Return CType(MyBase.Item(index), VendorWithoutMonitoringReportListItem)
        End Get
        Set(ByVal Value As VendorWithoutMonitoringReportListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
