' Typed list of InventoryItem objects; the default indexer casts each stored object, throwing
' InvalidCastException for any other type.
Option Strict On
Option Explicit On


Namespace WIC.Inventory

    Public Class InventoryItems
        Inherits DRALENIA.BPDS.BusinessObjectCollection

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As InventoryItem
            Get
                Return CType(MyBase.Item(index), InventoryItem)
            End Get
        End Property
    End Class

End Namespace
