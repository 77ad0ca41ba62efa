' Typed collection whose default indexer casts each stored item to StatementLine, failing on other
' types.
Imports DRALENIA.BPDS

Public Class StatementLines
    Inherits BusinessObjectCollection

    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As StatementLine
        Get
            Return CType(MyBase.Item(index), StatementLine)
        End Get
    End Property

End Class
