''' <summary>
''' Typed collection of reported list items; the indexer casts each base element to
''' CaseloadAssignedCompReportedListItem.
''' </summary>
Public Class CaseloadAssignedCompReportedListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As CaseloadAssignedCompReportedListItem
        Get
            Return CType(MyBase.Item(index), CaseloadAssignedCompReportedListItem)
        End Get
    End Property


End Class
