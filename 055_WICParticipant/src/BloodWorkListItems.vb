Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Mapping

Public Class BloodWorkListItems
    'This class was added just to retrieve general information in a structured way so that VSF can display
    'this information in a vsf flexgrid. The class BloodWork could not be used for this puspose as GetBloodWork Stored Procedure 
    'returned 50 columns of information which made it impossible to even query the result set in SELECT statement.
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Gives typed access over the base collection. The cast throws InvalidCastException if the
    ''' element at index is not a BloodWorkListItem.
    ''' </summary>
    Public Overloads Property Item(ByVal index As Integer) As BloodWorkListItem
        Get
            Return (CType(MyBase.Item(index), BloodWorkListItem))
        End Get
        Set(ByVal Value As BloodWorkListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
