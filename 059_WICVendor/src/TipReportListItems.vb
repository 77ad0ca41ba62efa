''' <summary>
''' Typed collection of TipReportListItem objects whose default Item property casts each entry it
''' reads, throwing InvalidCastException for another type.
''' </summary>
Public Class TipReportListItems
   Inherits DRALENIA.BPDS.BusinessObjectCollection

  Default Public Shadows Property Item(ByVal index As Integer) As TipReportListItem
    Get
      Return CType(MyBase.Item(index), TipReportListItem)
    End Get
    Set(ByVal Value As TipReportListItem)
      MyBase.Item(index) = Value
    End Set
  End Property
End Class
