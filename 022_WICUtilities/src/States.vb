''' <summary>
''' Typed indexer returning each base collection element cast to State, else InvalidCastException.
''' </summary>
Public Class States
  Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Item "

  Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As State
    Get
      Return DirectCast(MyBase.Item(index), State)
    End Get
  End Property

#End Region

End Class
