''' <summary>
''' Typed collection of FoodPackageBaseFoodCategory; the indexer casts the base item with CType, so
''' any other type stored there throws InvalidCastException.
''' </summary>
Public Class FoodPackageBaseFoodCategories
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As FoodPackageBaseFoodCategory
        Get
            Return CType(MyBase.Item(index), FoodPackageBaseFoodCategory)
        End Get
    End Property
End Class
