' Typed collection whose default indexer casts each stored item to AgeCategory, failing with
' InvalidCastException for any other type.
Namespace WIC.Common
Public Class AgeCategories
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Overloads Default Property Item(ByVal index As Integer) As AgeCategory
        Get
            Return CType(MyBase.Item(index), AgeCategory)
        End Get
        Set(ByVal Value As AgeCategory)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
End Namespace
