' Typed collection of GroupClassRosterListItem rows. Its default indexer DirectCasts each base
' element and throws InvalidCastException for any other type.
Namespace WIC.Calendar

    Public Class GroupClassRosterListItems
        Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Properties"

        Default Public ReadOnly Property Item(ByVal index As Integer) As GroupClassRosterListItem
            Get
                Return DirectCast(MyBase.Item(index), GroupClassRosterListItem)
            End Get
        End Property

#End Region

    End Class

End Namespace
