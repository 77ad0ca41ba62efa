''' <summary>
''' Typed indexer returning each base collection element cast to RequiredField, throwing
''' InvalidCastException otherwise.
''' </summary>
Public Class RequiredFields
  Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Item "

  Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As RequiredField
    Get
      Return DirectCast(MyBase.Item(index), RequiredField)
    End Get
  End Property

#End Region


End Class
