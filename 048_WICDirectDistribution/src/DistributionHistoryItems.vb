' Typed indexer over the base collection that returns entries as DistributionHistoryItem.
Imports DRALENIA.BPDS

Public Class DistributionHistoryItems
    Inherits BusinessObjectCollection

#Region " Public Readonly Properties "
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As DistributionHistoryItem
        Get
            ' A stored entry of another type makes this cast throw.
            Return CType(MyBase.Item(index), DistributionHistoryItem)
        End Get
    End Property
#End Region

End Class
