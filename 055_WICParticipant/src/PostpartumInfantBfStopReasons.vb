' A typed list of PostpartumInfantBfStopReason records, whose default Item shadows the base
' indexer to get and set that type.
Imports dralenia.BPDS

Public Class PostpartumInfantBfStopReasons
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As PostpartumInfantBfStopReason
        Set(ByVal value As PostpartumInfantBfStopReason)
            MyBase.Item(index) = value
        End Set
        Get
            Return MyBase.Item(index)
        End Get
    End Property

End Class
