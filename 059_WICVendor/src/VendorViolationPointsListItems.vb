' Typed collection of violation point rows for the vendor alert grid; the default indexer casts
' each stored element to VendorViolationPointsListItem and writes values through the base list.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache

'''<Summary>
'''Class represents Collection Vendor Alert Violation Points
''' </Summary>
Public Class VendorViolationPointsListItems
    Inherits BusinessObjectCollection
    Default Public Shadows Property Item(ByVal index As Integer) As VendorViolationPointsListItem
        Get
            Return CType(MyBase.Item(index), VendorViolationPointsListItem)
        End Get
        Set(ByVal Value As VendorViolationPointsListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
