''' <summary>
''' Typed collection whose default indexer casts each stored business object to
''' SummaryStatisticsBreastfeedingListItem, so callers can index it without casting.
''' </summary>
Public Class SummaryStatisticsBreastfeedingListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Public Methods "

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As SummaryStatisticsBreastfeedingListItem
        Get
            Return CType(MyBase.Item(index), SummaryStatisticsBreastfeedingListItem)
        End Get
    End Property

#End Region
    
End Class
