''' <summary>
''' Typed indexer that casts the base collection's item at an index to BaseFoodCombinationMaximum.
''' </summary>
Public Class BaseFoodCombinationMaximums
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As BaseFoodCombinationMaximum
        Get
            Return CType(MyBase.Item(index), BaseFoodCombinationMaximum)
        End Get
    End Property

End Class
