' Typed collection of RolePermission objects; Item casts from the base collection and is not the
' default property, so callers must name it, as in list.Item(0).
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Namespace WIC.Security
Public Class RolePermissions
    Inherits BusinessObjectCollection


#Region " Public Property "
    Public Shadows Property Item(ByVal index As Integer) As RolePermission
        Get
            Return CType(MyBase.Item(index), RolePermission)
        End Get
        Set(ByVal Value As RolePermission)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region

End Class
End Namespace
