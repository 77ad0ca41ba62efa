' Typed collection of user-location-role grants. The default indexer casts the base item at an
' index to UserLocationRole, so a stored item of another type fails the cast.
Imports System
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess


Namespace WIC.Security
    Public Class UserLocationRoles
        Inherits BusinessObjectCollection


#Region " Properties "
        Default Public ReadOnly Property Item(ByVal index As Integer) As UserLocationRole
            Get
                Return CType(MyBase.Item(index), UserLocationRole)
            End Get
        End Property
#End Region

#Region " Overrides "
#End Region


    End Class

End Namespace
