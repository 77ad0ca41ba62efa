' Typed collection of FoodInstrumentsRedeemed items; the indexer casts each base item, so an entry
' of another type throws InvalidCastException.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Data
Public Class FoodInstrumentsRedeemeds
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Methods"
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As FoodInstrumentsRedeemed
        Get
            Return CType(MyBase.Item(index), FoodInstrumentsRedeemed)
        End Get
    End Property
#End Region

End Class
