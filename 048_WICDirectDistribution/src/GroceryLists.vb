''' <summary>
''' A serializable typed collection of GroceryList that GroceryListManager.Search fills. The indexer
''' casts each base item to GroceryList.
''' </summary>
<Serializable()> _
Public Class GroceryLists
    Inherits DRALENIA.BPDS.BusinessObjectCollection
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As GroceryList
        Get
            Return DirectCast(MyBase.Item(index), GroceryList)
        End Get
    End Property
End Class
