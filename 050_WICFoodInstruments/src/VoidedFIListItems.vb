' Typed collection of VoidedFIListItem objects; its Item property casts on read and replaces the
' entry at the index in place on write.
Option Explicit On
Imports DRALENIA.BPDS
Imports System.Collections.Generic
Public Class VoidedFIListItems
    Inherits BusinessObjectCollection
    Public Shadows Property Item(ByVal index As Integer) As VoidedFIListItem
        Get
            Return CType(MyBase.Item(index), VoidedFIListItem)
        End Get
        Set(ByVal Value As VoidedFIListItem)
            Me.List.RemoveAt(index)
            Me.List.Insert(index, Value)
        End Set
    End Property

    Public Sub New()
        MyBase.New()
    End Sub

End Class
