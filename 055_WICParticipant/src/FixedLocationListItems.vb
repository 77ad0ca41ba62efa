''' <summary>
''' Fixed location list item collection
''' </summary>
Public Class FixedLocationListItems : Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Properties "
    ''' <summary>
    ''' Hides the base indexer to hand back FixedLocationListItem; DirectCast throws
    ''' InvalidCastException when an entry is of another type.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As FixedLocationListItem
        Get
            Return DirectCast(MyBase.Item(index), FixedLocationListItem)
        End Get
        Set(ByVal value As FixedLocationListItem)
            MyBase.Item(index) = value
        End Set
    End Property

#End Region

End Class
