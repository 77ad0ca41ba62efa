''' <summary>
''' Typed collection of TrainingScheduledItem objects; the default Item property casts each entry it
''' reads from the base collection.
''' </summary>
Public Class TrainingScheduledItems
   Inherits DRALENIA.BPDS.BusinessObjectCollection

  Default Public Shadows Property Item(ByVal index As Integer) As TrainingScheduledItem
    Get
      Return CType(MyBase.Item(index), TrainingScheduledItem)
    End Get
    Set(ByVal Value As TrainingScheduledItem)
      MyBase.Item(index) = Value
    End Set
  End Property

End Class
