''' <summary>
''' Typed indexer that casts the base collection's item at an index to BatchIssueDetail.
''' </summary>
Public Class BatchIssueDetails
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As BatchIssueDetail
        Get
            Return CType(MyBase.Item(index), BatchIssueDetail)
        End Get
    End Property

End Class
