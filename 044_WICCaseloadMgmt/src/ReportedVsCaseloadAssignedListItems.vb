Public Class ReportedVsCaseloadAssignedListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Creates a new <see cref="ReportedVsCaseloadAssignedListItems"/>.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets the <see cref="ReportedVsCaseloadAssignedListItem"/> at 
    ''' the specified location.
    ''' </summary>
    Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As ReportedVsCaseloadAssignedListItem
        Get
            ' CType only casts the stored element, so an element that is not a
            ' ReportedVsCaseloadAssignedListItem makes this throw InvalidCastException.
            Return CType(MyBase.Item(index), ReportedVsCaseloadAssignedListItem)
        End Get
    End Property
End Class
