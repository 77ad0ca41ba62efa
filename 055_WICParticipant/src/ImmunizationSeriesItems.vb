' Typed collection of ImmunizationSeriesItem. The indexer casts on read, so a slot holding another
' type raises InvalidCastException.
Imports DRALENIA.BPDS

Public Class ImmunizationSeriesItems
    Inherits BusinessObjectCollection

#Region "Properties"
    Default Public Shadows Property Item(ByVal index As Integer) As ImmunizationSeriesItem
        Get
            Return CType(MyBase.Item(index), ImmunizationSeriesItem)
        End Get
        Set(ByVal Value As ImmunizationSeriesItem)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region

End Class
