''' <summary>
''' Typed collection of FoodPackage; the indexer casts each base item with CType.
''' </summary>
Public Class FoodPackages
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As FoodPackage
        Get
            Return CType(MyBase.Item(index), FoodPackage)
        End Get
    End Property
End Class
