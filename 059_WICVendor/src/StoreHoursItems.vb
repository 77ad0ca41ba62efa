' Typed indexer over BusinessObjectCollection that casts each stored element to StoreHoursItem
' when it is read.
Imports DRALENIA.BPDS

Public Class StoreHoursItems
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As StoreHoursItem
        Get
            ' CType on a reference type throws InvalidCastException if the stored element is not a
            ' StoreHoursItem.
            Return CType(MyBase.Item(index), StoreHoursItem)
        End Get
        Set(ByVal Value As StoreHoursItem)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
