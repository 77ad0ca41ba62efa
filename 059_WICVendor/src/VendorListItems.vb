''' -----------------------------------------------------------------------------
''' Namespace:  WIC.Vendor
''' Class:      VendorListItems
''' -----------------------------------------------------------------------------
Public Class VendorListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' This holds the order from before the first Sort. Later sorts leave it unchanged, so
    ''' RevertSort always returns to that first order.
    ''' </summary>
    Private mOriginal As Generic.List(Of VendorListItem)
    Default Public Shadows Property Item(ByVal index As Integer) As VendorListItem
        Get
            ' DirectCast throws InvalidCastException if the base collection holds any other type.
            Return DirectCast(MyBase.Item(index), VendorListItem)
        End Get
        Set(ByVal Value As VendorListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

    Public Shadows Sub Sort(ByVal PropertyName As String, ByVal Direction As DRALENIA.BPDS.DataAccess.SortDirection)
        'We want each object to be able to revert their sort order to the 
        'original order (i.e. how they were in the collection before Sort was called the first time.
        'This only works if you create a new array store the objects in that defined order in 
        'that array and use that to revert the order. This assumes that the order in the collection 
        ' has not been changed in some other way
        If mOriginal Is Nothing Then
            mOriginal = New Generic.List(Of VendorListItem)
            Dim intCount As Integer = 0
            For intCount = 0 To Count - 1
                mOriginal.Add(DirectCast(MyBase.Item(intCount), VendorListItem))
            Next
        End If
        MyBase.Sort(PropertyName, Direction)
    End Sub

    Public Sub RevertSort()
        Dim intCount As Integer
        Dim objList As New Generic.List(Of VendorListItem)
        ' Before the first Sort there is no snapshot, and this does nothing.
        If Not mOriginal Is Nothing Then
            For intCount = 0 To Count - 1
                objList.Add(DirectCast(MyBase.Item(intCount), VendorListItem))
            Next
            Clear()
            Dim objOld As Object
            For Each objOld In mOriginal
                ' Items added after the first Sort are missing from the snapshot and get dropped.
                ' Items removed since then stay out.
                If objList.Contains(DirectCast(objOld, VendorListItem)) Then
                    Add(objOld)
                End If
            Next
            objList.Clear()
        End If
    End Sub
End Class
