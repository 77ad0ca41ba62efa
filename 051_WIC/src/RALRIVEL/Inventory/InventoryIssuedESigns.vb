' Typed collection: its Shadows default indexer casts stored objects to InventoryIssuedEsign when
' reached through this class.
Namespace WIC.Inventory
Public Class InventoryIssuedESigns
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Int32) As InventoryIssuedEsign
        Get
            Return CType(MyBase.Item(index), InventoryIssuedEsign)
        End Get
    End Property
End Class

End Namespace
