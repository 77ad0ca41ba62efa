' Typed collection of staff members. The indexer casts the base item to StaffMemberListItem, so an
' item of another type fails the cast.
Option Strict On
Option Explicit On

Imports DRALENIA.BPDS

Namespace WIC.Security
    Public Class StaffMemberListItems
        Inherits BusinessObjectCollection

#Region "	Read-Only Properties	"

        Default Public ReadOnly Property Item(ByVal index As Integer) As StaffMemberListItem
            Get
                Return CType(MyBase.Item(index), StaffMemberListItem)
            End Get
        End Property

#End Region
    End Class
End Namespace
