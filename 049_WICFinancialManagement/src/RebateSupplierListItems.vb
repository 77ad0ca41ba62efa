''' <summary>
''' Typed list-item collection: the indexer casts each base element to RebateSupplierListItem, and
''' CType throws InvalidCastException for any other element type.
''' </summary>
Public Class RebateSupplierListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Methods"
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As RebateSupplierListItem
        Get
            Return CType(MyBase.Item(index), RebateSupplierListItem)
        End Get
    End Property
#End Region

End Class
