''' <summary>
''' Typed, serializable collection whose integer indexer returns base collection entries as
''' FoodInstrumentBatchListItem.
''' </summary>
<Serializable()> _
Public Class FoodInstrumentBatchListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Sub New()

    End Sub

    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As FoodInstrumentBatchListItem
        Get
            Return MyBase.Item(index)
        End Get
    End Property

End Class
