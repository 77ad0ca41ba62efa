' Exposes a BusinessObjectCollection through an indexer typed as ParticipantsHighRiskSummaryItem,
' casting on read and storing the value directly on write.
Imports DRALENIA.BPDS


Public Class ParticipantsHighRiskSummaryItems
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As ParticipantsHighRiskSummaryItem

        Get
            Return CType(MyBase.Item(index), ParticipantsHighRiskSummaryItem)
        End Get

        Set(ByVal Value As ParticipantsHighRiskSummaryItem)

            MyBase.Item(index) = Value

        End Set

    End Property


End Class
