''' <summary>
''' Typed collection of FoodItemLimit; the indexer casts the base item with CType, so an entry of
''' another type throws InvalidCastException.
''' </summary>
Public Class FoodItemLimits
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As FoodItemLimit
        Get
            Return CType(MyBase.Item(index), FoodItemLimit)
        End Get
    End Property

End Class
