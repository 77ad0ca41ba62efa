' Typed collection over BusinessObjectCollection whose default Item hands back elements as
' BFInventoryListItem.
Imports DRALENIA.BPDS


Namespace WIC.Inventory
    Public Class BFInventoryListItems
        Inherits BusinessObjectCollection


#Region "Constructor"

        Public Sub New()
            MyBase.New()

        End Sub

#End Region

#Region "Properties"

        ''' <summary>
        ''' Shadows replaces the base indexer for callers holding this type. DirectCast throws
        ''' InvalidCastException if an element is not a BFInventoryListItem.
        ''' </summary>
        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As BFInventoryListItem
            Get
                Return DirectCast(MyBase.Item(index), BFInventoryListItem)
            End Get

        End Property

#End Region

    End Class

End Namespace
