''' <summary>
''' Collection whose indexer casts each stored element to BmiAge with CType.
''' </summary>
Public Class BmiAges
  Inherits DRALENIA.BPDS.BusinessObjectCollection
  Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As BmiAge
    Get
      Return CType(MyBase.Item(index), BmiAge)
    End Get
  End Property
End Class
