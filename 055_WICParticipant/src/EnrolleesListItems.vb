''' <summary>
''' Enrollees list item collection
''' </summary>
Public Class EnrolleesListItems : Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Properties "
    ''' <summary>
    ''' Hides the base indexer so callers get EnrolleesListItem; DirectCast throws
    ''' InvalidCastException if an entry holds another type.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As EnrolleesListItem
        Get
            Return DirectCast(MyBase.Item(index), EnrolleesListItem)
        End Get
        Set(ByVal value As EnrolleesListItem)
            MyBase.Item(index) = value
        End Set
    End Property

#End Region

End Class
