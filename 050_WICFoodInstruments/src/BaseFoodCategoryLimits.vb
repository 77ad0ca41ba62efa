''' <summary>
''' Typed indexer that casts the base collection's item at an index to BaseFoodCategoryLimit.
''' </summary>
Public Class BaseFoodCategoryLimits
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As BaseFoodCategoryLimit
        Get
            Return CType(MyBase.Item(index), BaseFoodCategoryLimit)
        End Get
    End Property

End Class
