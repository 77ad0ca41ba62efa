''' <summary>
''' Typed indexer returning each base collection element cast to StaffMember; other element types
''' raise InvalidCastException.
''' </summary>
Public Class StaffMembers
  Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Item "

  Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As StaffMember
    Get
      Return DirectCast(MyBase.Item(index), StaffMember)
    End Get
  End Property

#End Region

End Class
