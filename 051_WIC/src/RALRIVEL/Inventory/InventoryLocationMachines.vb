' Typed list of InventoryLocationMachine objects; the read-only default indexer casts each stored
' object to that type on access.
Option Explicit On
Option Strict On


Namespace WIC.Inventory
    Public Class InventoryLocationMachines
        Inherits DRALENIA.BPDS.BusinessObjectCollection

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As InventoryLocationMachine
            Get
                Return CType(MyBase.Item(index), InventoryLocationMachine)
            End Get
        End Property
    End Class
End Namespace
