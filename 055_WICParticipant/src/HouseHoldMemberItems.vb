' Typed view over BusinessObjectCollection: the default Item casts each element to
' HouseHoldMemberItem on read, throwing if it is another type, and passes writes straight to the
' base.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Participant.Mapping

<Serializable()> Public Class HouseHoldMemberItems
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As HouseHoldMemberItem
        Get
            Return CType(MyBase.Item(index), HouseHoldMemberItem)
        End Get
        Set(ByVal Value As HouseHoldMemberItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
