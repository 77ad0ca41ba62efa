''' <summary>
''' Typed indexer returning each base collection element cast to StaffTaskType; other element types
''' raise InvalidCastException.
''' </summary>
Public Class StaffTaskTypes
  Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Item "

  Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As StaffTaskType
    Get
      Return DirectCast(MyBase.Item(index), StaffTaskType)
    End Get
  End Property

#End Region

End Class
