' Typed collection of AnemiaCutoff objects whose shadowing indexer casts each base item to
' AnemiaCutoff on read and stores values through the base indexer.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class AnemiaCutoffs
    Inherits BusinessObjectCollection
    Default Public Shadows Property Item(ByVal index As Integer) As AnemiaCutoff
        Set(ByVal Value As AnemiaCutoff)
            MyBase.Item(index) = Value
        End Set
        Get
            Return CType(MyBase.Item(index), AnemiaCutoff)
        End Get
    End Property
End Class
