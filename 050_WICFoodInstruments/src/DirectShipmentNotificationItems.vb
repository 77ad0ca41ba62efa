' Typed collection of DirectShipmentNotificationItem with two methods that build print batches.
' Each walks the list by index and skips Nothing entries. For every other element it adds the
' result of ObjectTranslator.Copy to a fresh collection, keeping order and without changing this
' collection.
Option Explicit On 
Imports WIC.Common

Public Class DirectShipmentNotificationItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Overridable Shadows ReadOnly Property Item(ByVal index As Int32) As DirectShipmentNotificationItem
        Get
            Return DirectCast(MyBase.Item(index), DirectShipmentNotificationItem)
        End Get
    End Property

    Public Function GetPrintOrders() As DirectShipmentNotificationItems
        Dim offset As DirectShipmentNotificationItem
        Dim newColl As New DirectShipmentNotificationItems
        Dim i As Integer
        For i = 0 To Me.Count - 1
            offset = Me.Item(i)
            If Not offset Is Nothing Then
                newColl.Add(ObjectTranslator.Copy(offset))
            End If
        Next
        Return newColl
    End Function
    ''' <summary>
    ''' Body matches GetPrintOrders, so both return copies of the same elements.
    ''' </summary>
    Public Function GetPrintReceipts() As DirectShipmentNotificationItems
        Dim offset As WIC.FoodInstruments.DirectShipmentNotificationItem
        Dim newColl As New DirectShipmentNotificationItems
        Dim i As Integer
        For i = 0 To Me.Count - 1
            offset = Me.Item(i)
            If Not offset Is Nothing Then
                newColl.Add(ObjectTranslator.Copy(offset))
            End If
        Next
        Return newColl
    End Function

End Class
