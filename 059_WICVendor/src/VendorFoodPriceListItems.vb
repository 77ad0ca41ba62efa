' Typed collection of VendorFoodPriceListItem, with a typed indexer and a helper that selects
' food-basket items from a collection.
Imports Wic.Common

Public Class VendorFoodPriceListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As VendorFoodPriceListItem
        Get
            Return CType(MyBase.Item(index), VendorFoodPriceListItem)
        End Get
        Set(ByVal value As VendorFoodPriceListItem)
            MyBase.Item(index) = value
        End Set
    End Property

    ''' <summary>
    ''' Uses only the collection passed in, not this instance's items. With foodBasketItem True it
    ''' returns a new collection holding the items flagged IsFoodBasketItem. With False it returns
    ''' the passed collection itself, unfiltered, so changes to the result change that collection.
    ''' </summary>
    Public Function GetFoodItems(ByVal foodBasketItem As Boolean, vendorFoodPriceItems As VendorFoodPriceListItems) As VendorFoodPriceListItems

        Dim vendorFoodPriceItemCollectionNew As New Wic.Vendor.VendorFoodPriceListItems
        Dim vendorFoodPriceItemNew As New VendorFoodPriceListItem

        Try
            If foodBasketItem Then
                For Each vendorFoodPriceItemNew In vendorFoodPriceItems
                    If vendorFoodPriceItemNew.IsFoodBasketItem = foodBasketItem Then
                        vendorFoodPriceItemCollectionNew.Add(vendorFoodPriceItemNew)
                    End If
                Next
            Else
                vendorFoodPriceItemCollectionNew = vendorFoodPriceItems
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return vendorFoodPriceItemCollectionNew

    End Function

End Class
