' Typed collection of GroupClassCalendarListItem rows. Its default indexer DirectCasts each base
' element and throws InvalidCastException for any other type.
Namespace WIC.Calendar

    Public Class GroupClassCalendarListItems
        Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Properties"

        Default Public ReadOnly Property Item(ByVal index As Integer) As GroupClassCalendarListItem
            Get
                Return DirectCast(MyBase.Item(index), GroupClassCalendarListItem)
            End Get
        End Property

#End Region

    End Class

End Namespace
