''' <summary>
''' A collection of <see cref="MonthlyTerminationSummaryListItem"/> objects.
''' </summary>
Public Class MonthlyTerminationSummaryListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Creates a new <see cref="MonthlyTerminationSummaryListItems"/>.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets the <see cref="MonthlyTerminationSummaryListItem"/> at 
    ''' the specified location.
    ''' </summary>
    Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As MonthlyTerminationSummaryListItem
        Get
            Return CType(MyBase.Item(index), MonthlyTerminationSummaryListItem)
        End Get
    End Property
End Class
