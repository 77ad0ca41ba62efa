''' <summary>
''' Typed collection whose default indexer casts each base item to MilkSubstitutionType, throwing
''' for other types.
''' </summary>
Public Class MilkSubstitutionTypes
    Inherits DRALENIA.BPDS.BusinessObjectCollection


    Default Public Shadows ReadOnly Property Item(ByVal index As Int32) As MilkSubstitutionType
        Get
            Return CType(MyBase.Item(index), MilkSubstitutionType)
        End Get
    End Property

End Class
