' Wraps a business-object collection so that reading by index returns InventoryIssuedListItem
' entries and writing by index takes only that type, with storage left to the base collection.
Option Explicit On
Option Strict On


Namespace WIC.Inventory

    Public Class InventoryIssuedListItems
        Inherits DRALENIA.BPDS.BusinessObjectCollection

        ''' <summary>
        ''' This indexer hides the base one only for code that holds this type; code that holds the
        ''' base type still gets the untyped indexer.
        ''' </summary>
        Default Public Overloads Property Item(ByVal index As Integer) As InventoryIssuedListItem
            Get
                ' The cast throws InvalidCastException if an entry is not an
                ' InventoryIssuedListItem.
                Return CType(MyBase.Item(index), InventoryIssuedListItem)
            End Get
            Set(ByVal value As InventoryIssuedListItem)
                MyBase.Item(index) = value
            End Set
        End Property

    End Class

End Namespace
