' Typed wrapper over the base collection; its indexer casts stored items to WaitingList and throws
' InvalidCastException for any other type.
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.ExceptionHandling

Public Class WaitingLists
    Inherits BusinessObjectCollection
    Default Public Shadows Property Item(ByVal index As Integer) As WaitingList
        Get
            Return CType(MyBase.Item(index), WaitingList)
        End Get
        Set(ByVal Value As WaitingList)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
