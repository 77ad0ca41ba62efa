' Typed collection of NaturalAccount objects whose default indexer casts the base collection's
' item to NaturalAccount.
Imports DRALENIA.BPDS.DataAccess

Public Class NaturalAccounts
    Inherits DRALENIA.BPDS.BusinessObjectCollection
    Public ReadOnly Default Property Item(ByVal index As Integer) As NaturalAccount
        Get
            Return CType(MyBase.Item(index), NaturalAccount)
        End Get
    End Property

End Class
