' Typed collection of users, returned by UserFactory.CreateList. The default indexer casts the
' base item at an index to User, so a stored item of another type fails with an
' InvalidCastException.
Imports System
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Security
    Public Class Users
        Inherits BusinessObjectCollection


#Region " Properties "
        Default Public ReadOnly Property Item(ByVal index As Integer) As User
            Get
                Return CType(MyBase.Item(index), User)
            End Get
        End Property

#End Region



#Region " Shared Factory Methods "

#End Region

#Region " Overrides "

#End Region


#Region " Methods "


#End Region
    End Class

End Namespace
