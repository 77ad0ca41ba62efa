' Typed collection of IncomeContact with a lookup for the record with the latest screen date.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class IncomeContacts
    Inherits BusinessObjectCollection

#Region "Properties"
    Default Public Shadows Property Item(ByVal index As Integer) As IncomeContact
        Get
            Return CType(MyBase.Item(index), IncomeContact)
        End Get
        Set(ByVal Value As IncomeContact)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region


    ''' <summary>
    ''' Sorts the collection in place by ScreenDate, newest first, whenever it holds more than one
    ''' item, so the call reorders it for every other user of it. Returns Nothing when the
    ''' collection is empty.
    ''' </summary>
    Public Function GetMostRecentIncomeContact() As IncomeContact
        If Me.Count > 0 Then
            If Me.Count > 1 Then
                Me.Sort("ScreenDate", SortDirection.Descending)
            End If
            Return Me.Item(0)
        End If
        Return Nothing
    End Function
End Class
