''' <summary>
''' Typed collection of BFSummaryListItem items.
''' </summary>
<Serializable()> Public Class BFSummaryListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Overloads Default ReadOnly Property Item(ByVal index As Integer) _
        As BFSummaryListItem
        Get
            Return CType(MyBase.Item(index), BFSummaryListItem)
        End Get
    End Property

End Class 'BFSummaryListItems
