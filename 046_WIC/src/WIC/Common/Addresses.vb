' Typed collection whose default indexer casts each stored item to Address, failing with
' InvalidCastException for any other type.
Namespace WIC.Common
Public Class Addresses
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Overloads Default Property Item(ByVal index As Integer) As Address
        Get
            Return CType(MyBase.Item(index), Address)
        End Get
        Set(ByVal Value As Address)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
End Namespace
