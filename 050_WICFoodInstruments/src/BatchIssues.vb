' Typed collection whose indexer casts each stored business object to BatchIssue.
Imports DRALENIA.BPDS

Public Class BatchIssues
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Shadows Default ReadOnly Property Item(ByVal index As Integer) As BatchIssue
        Get
            Return CType(MyBase.Item(index), BatchIssue)
        End Get
    End Property
End Class
