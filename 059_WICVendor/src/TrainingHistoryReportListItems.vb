''' <summary>
''' Typed collection of TrainingHistoryReportListItem objects; the default Item property casts each
''' entry read from the base collection to that type.
''' </summary>
Public Class TrainingHistoryReportListItems
   Inherits DRALENIA.BPDS.BusinessObjectCollection

   Default Public Shadows Property Item(ByVal index As Integer) As TrainingHistoryReportListItem
      Get
         Return CType(MyBase.Item(index), TrainingHistoryReportListItem)
      End Get
      Set(ByVal Value As TrainingHistoryReportListItem)
         MyBase.Item(index) = Value
      End Set
   End Property
End Class
