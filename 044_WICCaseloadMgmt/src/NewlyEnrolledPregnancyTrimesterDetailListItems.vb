''' <summary>
''' A collection of <see cref="NewlyEnrolledPregnancyTrimesterDetailListItem"/> objects.
''' </summary>
Public Class NewlyEnrolledPregnancyTrimesterDetailListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Creates a new <see cref="NewlyEnrolledPregnancyTrimesterDetailListItems"/>.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets the <see cref="NewlyEnrolledPregnancyTrimesterDetailListItem"/> at 
    ''' the specified location.
    ''' </summary>
    Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As NewlyEnrolledPregnancyTrimesterDetailListItem
        Get
            Return CType(MyBase.Item(index), NewlyEnrolledPregnancyTrimesterDetailListItem)
        End Get
    End Property
End Class
