''' <summary>
''' Typed collection of BFContactReferralListItem items.
''' </summary>
<Serializable()> Public Class BFContactReferralListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Hides the base indexer so callers get a BFContactReferralListItem without casting.
    ''' </summary>
    Public Overloads Default ReadOnly Property Item(ByVal index As Integer) _
        As BFContactReferralListItem
        Get
            ' CType throws if the stored item is another type.
            Return CType(MyBase.Item(index), BFContactReferralListItem)
        End Get
    End Property

End Class 'BFContactReferralListItems
