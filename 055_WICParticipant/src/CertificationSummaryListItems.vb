''' <summary>
''' Typed indexer over a BPDS collection; reads cast the entry to CertificationSummaryListItem and
''' throw for any other type.
''' </summary>
Public Class CertificationSummaryListItems
  Inherits DRALENIA.BPDS.BusinessObjectCollection

  Public Shadows Default Property Item(ByVal index As Integer) As CertificationSummaryListItem
    Get
      Return CType(MyBase.Item(index), CertificationSummaryListItem)
    End Get
    Set(ByVal Value As CertificationSummaryListItem)
      MyBase.Item(index) = Value
    End Set
  End Property

End Class
