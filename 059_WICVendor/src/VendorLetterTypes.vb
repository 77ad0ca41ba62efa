' Typed BusinessObjectCollection of VendorLetterType objects; the default indexer casts each
' stored element to VendorLetterType on read.
Imports DRALENIA.BPDS

Public Class VendorLetterTypes
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal [index] As Int32) As VendorLetterType
        Get
            Return CType(MyBase.Item([index]), VendorLetterType)
        End Get
        Set(ByVal Value As VendorLetterType)
            MyBase.Item([index]) = Value
        End Set
    End Property
End Class
