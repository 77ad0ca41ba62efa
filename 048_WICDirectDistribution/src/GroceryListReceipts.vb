''' <summary>
''' A typed collection of GroceryListReceipt. The indexer casts each base item, and any item of
''' another type throws InvalidCastException when read.
''' </summary>
Public Class GroceryListReceipts
    Inherits DRALENIA.BPDS.BusinessObjectCollection
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As GroceryListReceipt
        Get
            Return DirectCast(MyBase.Item(index), GroceryListReceipt)
        End Get
    End Property
End Class
