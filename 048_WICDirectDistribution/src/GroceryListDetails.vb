''' <summary>
''' A typed collection of GroceryListDetail. The indexer casts each base item, so an entry of any
''' other type throws InvalidCastException when read.
''' </summary>
Public Class GroceryListDetails
    Inherits DRALENIA.BPDS.BusinessObjectCollection
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As GroceryListDetail
        Get
            Return DirectCast(MyBase.Item(index), GroceryListDetail)
        End Get
    End Property
End Class
