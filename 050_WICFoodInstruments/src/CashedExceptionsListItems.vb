' Typed collection of CashedExceptionsListItem entries; its read-only indexer casts each base item
' with CType, which throws for any other type.
Imports DRALENIA.BPDS

Public Class CashedExceptionsListItems
    Inherits BusinessObjectCollection


#Region "Properties"

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As CashedExceptionsListItem
        Get
            Return CType(MyBase.Item(index), CashedExceptionsListItem)
        End Get
    End Property

#End Region

End Class
