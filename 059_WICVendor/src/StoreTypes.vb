' Typed indexer over BusinessObjectCollection that casts each stored element to StoreType on read.
Imports DRALENIA.BPDS

Public Class StoreTypes

    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As StoreType
        Get
            Return CType(MyBase.Item(index), StoreType)
        End Get
        Set(ByVal Value As StoreType)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
