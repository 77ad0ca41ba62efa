' Typed view over BusinessObjectCollection whose default Item casts each element to
' HouseholdHistory on read, throwing on any other type, and passes writes to the base.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Participant.Mapping

Public Class HouseholdHistorys : Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As HouseholdHistory
        Get
            Return CType(MyBase.Item(index), HouseholdHistory)
        End Get
        Set(ByVal Value As HouseholdHistory)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
