' Typed collection of IncomeContactAdjunctiveItem. The indexer here is declared Overloads rather
' than Shadows, and it casts on read, so a slot holding another type raises InvalidCastException.
Imports DRALENIA.BPDS

Public Class IncomeContactAdjunctiveItems
    Inherits BusinessObjectCollection

#Region "Properties"

    Default Public Overloads Property Item(ByVal index As Integer) As IncomeContactAdjunctiveItem
        Get
            Return CType(MyBase.Item(index), IncomeContactAdjunctiveItem)
        End Get
        Set(ByVal Value As IncomeContactAdjunctiveItem)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
