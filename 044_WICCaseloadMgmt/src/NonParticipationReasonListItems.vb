Public Class NonParticipationReasonListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Creates a new <see cref="NonParticipationReasonListItems"/>.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets the <see cref="NonParticipationReasonListItem"/> at 
    ''' the specified location.
    ''' </summary>
    Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As NonParticipationReasonListItem
        Get
            ' CType only casts the stored element, so an element that is not a
            ' NonParticipationReasonListItem makes this throw InvalidCastException.
            Return CType(MyBase.Item(index), NonParticipationReasonListItem)
        End Get
    End Property
End Class
