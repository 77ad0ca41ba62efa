''' <summary>
''' Typed indexer that casts the base collection's item at an index to BatchIssueError.
''' </summary>
Public Class BatchIssueErrors
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As BatchIssueError
        Get
            Return CType(MyBase.Item(index), BatchIssueError)
        End Get
    End Property

End Class
