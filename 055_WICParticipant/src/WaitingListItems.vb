' Typed wrapper over the base collection whose indexer casts each stored item to WaitingListItem,
' throwing InvalidCastException for an item of another type.
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.ExceptionHandling

Public Class WaitingListItems
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As WaitingListItem
        Get
            Return CType(MyBase.Item(index), WaitingListItem)
        End Get
        Set(ByVal Value As WaitingListItem)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
