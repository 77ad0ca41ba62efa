' Typed wrapper over a business object collection whose default indexer returns each element as a
' ClinicDetailCalendarListItem.
Namespace WIC.Calendar

    Public Class ClinicDetailCalendarListItems
        Inherits DRALENIA.BPDS.BusinessObjectCollection

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As ClinicDetailCalendarListItem
            Get
                ' DirectCast throws InvalidCastException if the element at index is of another
                ' type.
                Return DirectCast(MyBase.Item(index), ClinicDetailCalendarListItem)
            End Get
        End Property


    End Class

End Namespace
