''' <summary>
''' Typed rebate-schedule collection: the indexer casts each base element to RebateSchedule, and
''' CType throws InvalidCastException for any other element type.
''' </summary>
Public Class RebateSchedules
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Methods"
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As RebateSchedule
        Get
            Return CType(MyBase.Item(index), RebateSchedule)
        End Get
    End Property
#End Region

End Class
