' Typed list of InventoryLocationClinicItem objects; its default indexer is read-only and casts
' each stored object to that type.
Option Explicit On
Option Strict On


Namespace WIC.Inventory
    Public Class InventoryLocationClinicItems
        Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Properties"

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As InventoryLocationClinicItem
            Get
                Return CType(MyBase.Item(index), InventoryLocationClinicItem)
            End Get
        End Property

#End Region

    End Class
End Namespace
