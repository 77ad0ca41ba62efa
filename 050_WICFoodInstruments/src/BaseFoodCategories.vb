''' <summary>
''' Typed indexer that casts the base collection's item at an index to BaseFoodCategory.
''' </summary>
Public Class BaseFoodCategories
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As BaseFoodCategory
        Get
            Return CType(MyBase.Item(index), BaseFoodCategory)
        End Get
    End Property

End Class
