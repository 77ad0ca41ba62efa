' Gives typed access to a business object collection: the default indexer casts each stored
' element to VendorProfileListItem on read and stores the given item on write.
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS

Public Class VendorProfileListItems
    Inherits BusinessObjectCollection

#Region " Methods "

    Default Public Shadows Property Item(ByVal index As Integer) As VendorProfileListItem
        Get
            ' CType throws InvalidCastException if the stored element is another type; a Nothing
            ' element comes back as Nothing.
            Return CType(MyBase.Item(index), VendorProfileListItem)
        End Get
        Set(ByVal Value As VendorProfileListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
