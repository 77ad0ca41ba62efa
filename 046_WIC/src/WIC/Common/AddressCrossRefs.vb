' Typed collection whose default indexer casts each stored item to AddressCrossRef, raising
' InvalidCastException if an item is of another type.
Namespace WIC.Common
Public Class AddressCrossRefs
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Overloads Default Property Item(ByVal index As Integer) As AddressCrossRef
        Get
            Return CType(MyBase.Item(index), AddressCrossRef)
        End Get
        Set(ByVal Value As AddressCrossRef)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
End Namespace
