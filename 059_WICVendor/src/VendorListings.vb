' Typed BusinessObjectCollection of VendorListing objects; the default indexer casts each stored
' element to VendorListing on read.
Imports DRALENIA.BPDS

Public Class VendorListings
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal [index] As Int32) As VendorListing
        Get
            Return CType(MyBase.Item([index]), VendorListing)
        End Get
        Set(ByVal Value As VendorListing)
            MyBase.Item([index]) = Value
        End Set
    End Property

End Class
