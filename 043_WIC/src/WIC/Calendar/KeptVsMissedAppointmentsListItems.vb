' Typed collection of KeptVsMissedAppointmentsListItem rows. Its default indexer DirectCasts each
' base element and throws InvalidCastException for any other type.
Namespace WIC.Calendar


    Public Class KeptVsMissedAppointmentsListItems

        Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Properties"

        Default Public ReadOnly Property Item(ByVal index As Integer) As KeptVsMissedAppointmentsListItem
            Get
                Return DirectCast(MyBase.Item(index), KeptVsMissedAppointmentsListItem)
            End Get
        End Property

#End Region

    End Class

End Namespace
