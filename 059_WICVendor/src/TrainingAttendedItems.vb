''' <summary>
''' Typed collection of TrainingAttendedItem objects; the default Item property casts each entry it
''' reads from the base collection.
''' </summary>
Public Class TrainingAttendedItems
  Inherits DRALENIA.BPDS.BusinessObjectCollection

  Default Public Shadows Property Item(ByVal index As Integer) As TrainingAttendedItem
    Get
      Return CType(MyBase.Item(index), TrainingAttendedItem)
    End Get
    Set(ByVal Value As TrainingAttendedItem)
      MyBase.Item(index) = Value
    End Set
  End Property

End Class
