''' <summary>
''' Typed indexer returning each base collection element cast to StateProfileDetail; other element
''' types raise InvalidCastException.
''' </summary>
Public Class StateProfileDetails
  Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Item "
  Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As StateProfileDetail
    Get
      Return DirectCast(MyBase.Item(index), StateProfileDetail)
    End Get
  End Property
#End Region
End Class
