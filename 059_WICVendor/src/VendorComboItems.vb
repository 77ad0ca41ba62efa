' Typed list of VendorComboItem objects; the indexer converts each stored item with CType, failing
' with InvalidCastException for another type.
Imports WIC.Vendor.Mapping
Public Class VendorComboItems : Inherits DRALENIA.BPDS.BusinessObjectCollection
  Default Public Shadows Property Item(ByVal index As Integer) As VendorComboItem
    Get
      Return CType(MyBase.Item(index), VendorComboItem)
    End Get
    Set(ByVal Value As VendorComboItem)
      MyBase.Item(index) = Value
    End Set
  End Property
End Class
