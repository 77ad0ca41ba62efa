''' <summary>
''' Typed collection whose default indexer casts each stored business object to
''' RiskFactorAtCertWomanListItem, so callers can read the three extra counts directly.
''' </summary>
Public Class RiskFactorAtCertWomanListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As RiskFactorAtCertWomanListItem
        Get
            Return CType(MyBase.Item(index), RiskFactorAtCertWomanListItem)
        End Get
    End Property
End Class
