' Typed collection of violation report rows; the default indexer casts each stored element to
' VendorViolationReportItem.
Imports DRALENIA.BPDS

Public Class VendorViolationReportItems
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As VendorViolationReportItem
        Get
            Return CType(MyBase.Item(index), VendorViolationReportItem)
        End Get
        Set(ByVal Value As VendorViolationReportItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
