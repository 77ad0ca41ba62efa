''' <summary>
''' Keeps service site items in a list, which Add appends to without checking for duplicates. Find
''' looks an item up by state WIC ID and distribution item ID. A ServiceSiteItem can be built empty,
''' from a FoodInstrumentItem, or as a full copy of another item.
''' </summary>
Public Class ServiceSiteItems

    Public List As List(Of ServiceSiteItem) = New List(Of ServiceSiteItem)()

    Public Sub Add(ByVal Item As ServiceSiteItem)

        List.Add(Item)

    End Sub

    Public Function Find(ByVal Statewicid As String, ByVal DistID As Integer) As ServiceSiteItem

        ' Scans the whole list. With duplicate keys the earliest added item wins, and no match
        ' returns Nothing.
        Dim SSIs = List.Where(Function(FIItem) FIItem.StatewicID = Statewicid And FIItem.DistributionItemId = DistID).ToArray()
        If SSIs.Count > 0 Then
            Return SSIs(0)
        End If
        Return Nothing

    End Function

End Class

Public Class ServiceSiteItem
#Region "ms"


    Sub New()

    End Sub
    ''' <summary>
    ''' Only three fields are copied. StatewicID, OnStRdmptnPrc and FDTU keep their defaults, and
    ''' IssuanceNumber stays 0.
    ''' </summary>
    Sub New(FII As WIC.FoodInstruments.FoodInstrumentItem)
        DistributionItemId = FII.DistributionItemId
        FoodItemID = FII.FoodItemId
        ItemQuantity = FII.ItemQuantity
    End Sub


    ''' <summary>
    ''' Copies all seven fields.
    ''' </summary>
    Sub New(FII As ServiceSiteItem)
        StatewicID = FII.StatewicID
        OnStRdmptnPrc = FII.OnStRdmptnPrc
        ItemQuantity = FII.ItemQuantity
        DistributionItemId = FII.DistributionItemId
        FoodItemID = FII.FoodItemID
        FDTU = FII.FDTU
        IssuanceNumber = FII.IssuanceNumber
    End Sub

    Public StatewicID As String
    Public OnStRdmptnPrc As String
    Public ItemQuantity As Decimal

    Public DistributionItemId As Integer

    Public FoodItemID As Integer
    Public FDTU As Date
    Public IssuanceNumber As Integer = 0
#End Region
End Class
