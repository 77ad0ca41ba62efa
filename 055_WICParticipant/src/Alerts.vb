' Typed collection of Alert objects; its indexer shadows the base one and casts each stored item
' to Alert on read.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

<Serializable()> _
Public Class Alerts
    Inherits BusinessObjectCollection
    Default Public Shadows Property Item(ByVal index As Integer) As Alert
        Set(ByVal Value As Alert)
            MyBase.Item(index) = Value
        End Set
        Get
            Return CType(MyBase.Item(index), Alert)
        End Get
    End Property
End Class
