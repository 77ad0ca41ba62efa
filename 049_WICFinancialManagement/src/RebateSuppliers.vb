''' <summary>
''' Typed supplier collection: the indexer casts each base element to RebateSupplier, and CType
''' throws InvalidCastException otherwise.
''' </summary>
Public Class RebateSuppliers
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Methods"
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As RebateSupplier
        Get
            Return CType(MyBase.Item(index), RebateSupplier)
        End Get
    End Property
#End Region

End Class
