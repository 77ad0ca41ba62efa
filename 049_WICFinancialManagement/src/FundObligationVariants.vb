' Typed collection whose indexer casts each stored item at the given index to
' FundObligationVariant.
Imports DRALENIA.BPDS

Public Class FundObligationVariants
    Inherits BusinessObjectCollection

    Default Public ReadOnly Property Item(ByVal index As Integer) As FundObligationVariant
        Get
            Return CType(MyBase.Item(index), FundObligationVariant)
        End Get

    End Property
End Class
