' Typed collection of RebateAccountTransaction objects; the default indexer casts each base item,
' so an element of another type throws InvalidCastException.
Imports DRALENIA.BPDS.DataAccess

Public Class RebateAccountTransactions
    Inherits DRALENIA.BPDS.BusinessObjectCollection
#Region " Subs and Functions "

    Public ReadOnly Default Property Item(ByVal index As Integer) As RebateAccountTransaction
        Get
            Return CType(MyBase.Item(index), RebateAccountTransaction)
        End Get
    End Property

#End Region

End Class
