' Typed view over BusinessObjectCollection whose default Item casts each element to
' HouseholdIdChange on read, throwing on any other type, and passes writes to the base.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Participant.Mapping

Public Class HouseholdIdChanges
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As HouseholdIdChange
        Get
            Return CType(MyBase.Item(index), HouseholdIdChange)
        End Get
        Set(ByVal Value As HouseholdIdChange)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
