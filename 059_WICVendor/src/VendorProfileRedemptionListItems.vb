' Gives typed access to a business object collection: the default indexer casts each stored
' element to VendorProfileRedemptionListItem on read and stores the given item on write.
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS
Imports System.Xml.Serialization

Public Class VendorProfileRedemptionListItems
    Inherits BusinessObjectCollection

#Region " Methods "

    Default Public Shadows Property Item(ByVal index As Integer) As VendorProfileRedemptionListItem
        Get
            ' CType throws InvalidCastException for an element of another type.
            Return CType(MyBase.Item(index), VendorProfileRedemptionListItem)
        End Get
        Set(ByVal Value As VendorProfileRedemptionListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
