' Typed view over BusinessObjectCollection whose default Item casts each element to Household on
' read and passes writes to the base.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Participant.Mapping

Public Class Households
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As Household
        Get
            Return CType(MyBase.Item(index), Household)
        End Get
        Set(ByVal Value As Household)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
