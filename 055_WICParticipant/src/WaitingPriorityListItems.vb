' Typed wrapper over the base collection whose indexer casts each stored item to
' WaitingPriorityListItem; an item of another type makes the getter throw InvalidCastException.
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.ExceptionHandling

Public Class WaitingPriorityListItems
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As WaitingPriorityListItem
        Get
            Return CType(MyBase.Item(index), WaitingPriorityListItem)
        End Get
        Set(ByVal Value As WaitingPriorityListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
