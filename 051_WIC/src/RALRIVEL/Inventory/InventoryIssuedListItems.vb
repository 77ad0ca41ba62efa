Option Explicit On
Option Strict On


Namespace WIC.Inventory

    Public Class InventoryIssuedListItems
        Inherits DRALENIA.BPDS.BusinessObjectCollection

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As InventoryIssuedListItem
            Get
                ' The cast throws InvalidCastException if an entry is not an
                ' InventoryIssuedListItem.
                Return CType(MyBase.Item(index), InventoryIssuedListItem)
            End Get
        End Property

    End Class

End Namespace
