' Typed wrapper over the business object collection whose default indexer casts each stored object
' to InventoryConsignedTrans on read.
Option Strict On
Option Explicit On


Namespace WIC.Inventory

    Public Class InventoryConsignedTransItems
        Inherits DRALENIA.BPDS.BusinessObjectCollection

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As InventoryConsignedTrans
            Get
                Return CType(MyBase.Item(index), InventoryConsignedTrans)
            End Get
        End Property
    End Class

End Namespace
