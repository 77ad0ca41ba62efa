''' <summary>
''' Typed collection whose Overridable default indexer returns base collection entries as
''' FoodInstrumentFiscalRedemption.
''' </summary>
Public Class FoodInstrumentFiscalRedemptions
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Overloads Overridable ReadOnly Property Item(ByVal index As Integer) As FoodInstrumentFiscalRedemption
        Get
            Return MyBase.Item(index)
        End Get
    End Property

End Class
