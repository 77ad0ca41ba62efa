Public Class MIMETO_OverallMetrics
    Inherits DRALENIA.BPDS.BusinessObjectCollection
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As MIMETO_OverallMetric
        Get
            ' Typed indexer; the cast throws if the stored item is not an MIMETO_OverallMetric.
            Return CType(MyBase.Item(index), MIMETO_OverallMetric)
        End Get
    End Property

End Class
