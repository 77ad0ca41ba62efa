''' <summary>
''' Typed collection of BFCounselorContactListItem items.
''' </summary>
<Serializable()> Public Class BFCounselorContactListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Hides the base indexer with a typed one. An element that is not a BFCounselorContactListItem
    ''' makes the CType cast throw InvalidCastException.
    ''' </summary>
    Public Overloads Default ReadOnly Property Item(ByVal index As Integer) _
        As BFCounselorContactListItem
        Get
            Return CType(MyBase.Item(index), BFCounselorContactListItem)
        End Get
    End Property

End Class 'BFCounselorContactListItems
