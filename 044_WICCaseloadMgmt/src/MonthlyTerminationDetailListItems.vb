''' <summary>
''' A collection of <see cref="MonthlyTerminationDetailListItem"/> objects.
''' </summary>
Public Class MonthlyTerminationDetailListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Creates a new <see cref="MonthlyTerminationDetailListItems"/>.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets the <see cref="MonthlyTerminationDetailListItem"/> at 
    ''' the specified location.
    ''' </summary>
    Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As MonthlyTerminationDetailListItem
        Get
            Return CType(MyBase.Item(index), MonthlyTerminationDetailListItem)
        End Get
    End Property
End Class
