' Serializable typed collection of Role objects; the default indexer casts each base item to Role,
' so Roles(0) returns a Role without a cast at the call site.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Security
<Serializable()> _
Public Class Roles
    Inherits BusinessObjectCollection


#Region " Public Property "
    Default Public Shadows Property Item(ByVal index As Integer) As Role
        Get
            Return CType(MyBase.Item(index), Role)
        End Get
        Set(ByVal Value As Role)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region

End Class
End Namespace
