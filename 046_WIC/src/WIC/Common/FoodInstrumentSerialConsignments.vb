' Typed view of a BPDS business-object collection: the indexer casts each stored item to
' FoodInstrumentSerialConsignment and stores assignments through the base indexer.
Namespace WIC.Common
    Public Class FoodInstrumentSerialConsignments
        Inherits DRALENIA.BPDS.BusinessObjectCollection


        Default Public Overloads Property Item(ByVal index As Integer) As FoodInstrumentSerialConsignment
            Get
                Return CType(MyBase.Item(index), FoodInstrumentSerialConsignment)
            End Get
            Set(ByVal Value As FoodInstrumentSerialConsignment)
                MyBase.Item(index) = Value
            End Set
        End Property

    End Class

End Namespace
