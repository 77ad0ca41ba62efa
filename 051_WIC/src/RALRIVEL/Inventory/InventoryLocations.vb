' Typed list of InventoryLocation objects whose default indexer casts on read and, unlike the
' sibling lists, writes a replacement InventoryLocation back through the base Item.
Option Explicit On
Option Strict On


Namespace WIC.Inventory
    Public Class InventoryLocations
        Inherits DRALENIA.BPDS.BusinessObjectCollection

        Default Public Overloads Property Item(ByVal index As Integer) As InventoryLocation
            Get
                Return CType(MyBase.Item(index), InventoryLocation)
            End Get
            Set(ByVal value As InventoryLocation)
                MyBase.Item(index) = value
            End Set
        End Property

    End Class
End Namespace
