' Typed collection whose default indexer casts each stored item to StatementLineAccount, failing
' on other types.
Imports DRALENIA.BPDS

Public Class StatementLineAccounts
    Inherits BusinessObjectCollection

    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As StatementLineAccount
        Get
            Return CType(MyBase.Item(index), StatementLineAccount)
        End Get
    End Property

End Class
