' Typed collection of user-location-role rows. The indexer casts the base item at an index to
' UserLocationRoleListItem, so an item of another type fails the cast.
Imports System
Imports DRALENIA.BPDS

Namespace WIC.Security
    Public Class UserLocationRoleListItems
        Inherits BusinessObjectCollection

#Region " Properties "
        Default Public ReadOnly Property Item(ByVal index As Integer) As UserLocationRoleListItem
            Get
                Return CType(MyBase.Item(index), UserLocationRoleListItem)
            End Get
        End Property
#End Region

    End Class
End Namespace
