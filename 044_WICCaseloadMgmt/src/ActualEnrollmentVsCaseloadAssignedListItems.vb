' Typed collection of ActualEnrollmentVsCaseloadAssignedListItem objects. Its default Item indexer
' shadows the base one and returns the element at index as that item type.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Public Class ActualEnrollmentVsCaseloadAssignedListItems
    Inherits BusinessObjectCollection

#Region " Construction "

    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region " Public Properties "

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As ActualEnrollmentVsCaseloadAssignedListItem
        Get
            Return MyBase.Item(index)
        End Get
    End Property

#End Region
End Class
