' Gives typed access to a business object collection: the default indexer casts each stored
' element to VendorSanctionPointsListItem on read and stores the given item on write.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS


Public Class VendorSanctionPointsListItems
    Inherits BusinessObjectCollection

#Region " Methods "

    Default Public Shadows Property Item(ByVal index As Integer) As VendorSanctionPointsListItem
        Get
            ' CType throws InvalidCastException for an element of another type.
            Return CType(MyBase.Item(index), VendorSanctionPointsListItem)
        End Get
        Set(ByVal Value As VendorSanctionPointsListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
