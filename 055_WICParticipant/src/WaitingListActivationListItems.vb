' Typed wrapper over the base collection whose indexer casts each stored item to
' WaitingListActivationListItem; an item of any other type makes the getter throw
' InvalidCastException.
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.ExceptionHandling

Public Class WaitingListActivationListItems
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As WaitingListActivationListItem
        Get
            Return CType(MyBase.Item(index), WaitingListActivationListItem)
        End Get
        Set(ByVal Value As WaitingListActivationListItem)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
