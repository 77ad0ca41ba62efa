' Typed list of VendorComplaintReportListItem rows; the indexer DirectCasts each stored item,
' throwing InvalidCastException if it is another type.
Imports WIC.Vendor.Mapping

Public Class VendorComplaintReportListItems : Inherits DRALENIA.BPDS.BusinessObjectCollection
  Default Public Shadows Property Item(ByVal index As Integer) As VendorComplaintReportListItem
    Get
      Return DirectCast(MyBase.Item(index), VendorComplaintReportListItem)
    End Get
    Set(ByVal Value As VendorComplaintReportListItem)
      MyBase.Item(index) = Value
    End Set
  End Property
End Class
