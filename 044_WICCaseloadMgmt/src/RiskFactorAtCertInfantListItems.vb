''' <summary>
''' Typed collection whose default indexer casts each stored business object to
''' RiskFactorAtCertInfantListItem, so callers can index it without casting.
''' </summary>
Public Class RiskFactorAtCertInfantListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As RiskFactorAtCertInfantListItem
        Get
            Return CType(MyBase.Item(index), RiskFactorAtCertInfantListItem)
        End Get
    End Property

End Class
