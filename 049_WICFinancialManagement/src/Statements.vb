' Typed collection whose default indexer casts each stored item to Statement, failing on other
' types.
Imports DRALENIA.BPDS

Public Class Statements
    Inherits BusinessObjectCollection

    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As Statement
        Get
            Return CType(MyBase.Item(index), Statement)
        End Get
    End Property

End Class
