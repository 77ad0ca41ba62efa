' Typed collection of user locations. The default indexer casts the base item at an index to
' UserLocation, so a stored item of another type fails the cast.
Imports System
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess


Namespace WIC.Security
    Public Class UserLocations
        Inherits BusinessObjectCollection


#Region " Properties "
        Default Public ReadOnly Property Item(ByVal index As Integer) As UserLocation
            Get
                Return CType(MyBase.Item(index), UserLocation)
            End Get
        End Property
#End Region
    End Class

End Namespace
