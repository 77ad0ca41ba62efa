''' <summary>
''' Typed indexer over a BPDS collection; reading casts the stored entry to
''' CertificationIneligibilityNoticeListItem and throws if it holds another type.
''' </summary>
Public Class CertificationIneligibilityNoticeListItems
  Inherits DRALENIA.BPDS.BusinessObjectCollection

  Public Shadows Default Property Item(ByVal index As Integer) As CertificationIneligibilityNoticeListItem
    Get
      Return CType(MyBase.Item(index), CertificationIneligibilityNoticeListItem)
    End Get
    Set(ByVal Value As CertificationIneligibilityNoticeListItem)
      MyBase.Item(index) = Value
    End Set
  End Property

End Class
