''' <summary>
''' A collection of <see cref="MedicaidAdjunctiveListItem"/> objects.
''' </summary>
Public Class MedicaidAdjunctiveListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Creates a new <see cref="MedicaidAdjunctiveListItems"/>.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets the <see cref="MedicaidAdjunctiveListItem"/> at 
    ''' the specified location.
    ''' </summary>
    Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As MedicaidAdjunctiveListItem
        Get
            Return CType(MyBase.Item(index), MedicaidAdjunctiveListItem)
        End Get
    End Property
End Class
