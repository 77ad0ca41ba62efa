''' <summary>
''' Typed collection of enrolled list items; the indexer casts each base element to
''' CaseloadAssignedCompEnrolledListItem.
''' </summary>
Public Class CaseloadAssignedCompEnrolledListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As CaseloadAssignedCompEnrolledListItem
        Get
            Return CType(MyBase.Item(index), CaseloadAssignedCompEnrolledListItem)
        End Get
    End Property
End Class
