Public Class ParticipantInsuranceTypeListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Creates a new <see cref="ParticipantInsuranceTypeListItems"/>.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets the <see cref="ParticipantInsuranceTypeListItem"/> at 
    ''' the specified location.
    ''' </summary>
    Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As ParticipantInsuranceTypeListItem
        Get
            ' CType only casts the stored element, so an element that is not a
            ' ParticipantInsuranceTypeListItem makes this throw InvalidCastException.
            Return CType(MyBase.Item(index), ParticipantInsuranceTypeListItem)
        End Get
    End Property
End Class
