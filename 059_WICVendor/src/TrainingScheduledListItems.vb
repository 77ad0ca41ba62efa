''' <summary>
''' Typed collection of TrainingScheduledListItem objects; the default Item property casts each
''' entry it reads from the base collection.
''' </summary>
Public Class TrainingScheduledListItems
   Inherits DRALENIA.BPDS.BusinessObjectCollection

  Default Public Shadows Property Item(ByVal index As Integer) As TrainingScheduledListItem
    Get
      Return CType(MyBase.Item(index), TrainingScheduledListItem)
    End Get
    Set(ByVal Value As TrainingScheduledListItem)
      MyBase.Item(index) = Value
    End Set
  End Property

End Class
