Option Explicit On
Option Strict On


Namespace WIC.Inventory
    Public Class InventoryLocations
        Inherits DRALENIA.BPDS.BusinessObjectCollection

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As InventoryLocation
            Get
                ' The cast throws InvalidCastException if an entry is not an InventoryLocation.
                Return CType(MyBase.Item(index), InventoryLocation)
            End Get
        End Property

    End Class
End Namespace
