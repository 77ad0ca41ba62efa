''' <summary>
''' Typed indexer returning each base collection element cast to StaffTask, else
''' InvalidCastException.
''' </summary>
Public Class StaffTasks
  Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Item "

  Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As StaffTask
    Get
      Return DirectCast(MyBase.Item(index), StaffTask)
    End Get
  End Property

#End Region

End Class
