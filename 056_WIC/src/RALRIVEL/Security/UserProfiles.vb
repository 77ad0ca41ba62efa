' Typed collection whose default indexer casts the base item at an index to UserProfile. A stored
' item of another type fails that cast.
Imports System
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess


Namespace WIC.Security
    Public Class UserProfiles
        Inherits BusinessObjectCollection


#Region " Properties "
        Default Public ReadOnly Property Item(ByVal index As Integer) As UserProfile
            Get
                Return CType(MyBase.Item(index), UserProfile)
            End Get
        End Property
#End Region

    End Class

End Namespace
