''' <summary>
''' Typed collection of BFSupplyIssueListItem items.
''' </summary>
<Serializable()> Public Class BFSupplyIssueListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Typed indexer. Any element that is not a BFSupplyIssueListItem makes the CType cast throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overloads Default ReadOnly Property Item(ByVal index As Integer) _
        As BFSupplyIssueListItem
        Get
            Return CType(MyBase.Item(index), BFSupplyIssueListItem)
        End Get
    End Property

End Class 'BFSupplyIssueListItems
