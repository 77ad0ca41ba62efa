''' <summary>
''' Typed collection of FoodPackageItem; the indexer casts each base item with CType.
''' </summary>
Public Class FoodPackageItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As FoodPackageItem
        Get
            Return CType(MyBase.Item(index), FoodPackageItem)
        End Get
    End Property
End Class
