' Typed collection of RemoteMachine objects; the default indexer casts each base collection item
' to RemoteMachine, so reading an item of another type throws InvalidCastException.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Security

Namespace WIC.Security
Public Class RemoteMachines
    Inherits BusinessObjectCollection


#Region " Public Property "
    Default Public Shadows Property Item(ByVal index As Integer) As RemoteMachine
        Get
            Return CType(MyBase.Item(index), RemoteMachine)
        End Get
        Set(ByVal Value As RemoteMachine)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region

End Class
End Namespace
