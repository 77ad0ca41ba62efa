' Wraps BusinessObjectCollection with a default Item indexer that casts each stored element to
' VendorLetterItem on read; any other element type makes CType throw.
Imports DRALENIA.BPDS

'Collection of zero or more VendorLetterItem objects
Public Class VendorLetterItems
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal [index] As Int32) As VendorLetterItem
        Get
            Return CType(MyBase.Item([index]), VendorLetterItem)
        End Get
        Set(ByVal Value As VendorLetterItem)
            MyBase.Item([index]) = Value
        End Set
    End Property

End Class
