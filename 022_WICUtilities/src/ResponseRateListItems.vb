''' <summary>
''' Typed indexer returning each base collection element cast to ResponseRateListItem; any other
''' element type raises InvalidCastException.
''' </summary>
Public Class ResponseRateListItems
  Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Item "

  Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As ResponseRateListItem
    Get
      Return DirectCast(MyBase.Item(index), ResponseRateListItem)
    End Get
  End Property

#End Region

End Class
