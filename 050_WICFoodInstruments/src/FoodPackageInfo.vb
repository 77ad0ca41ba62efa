''' <summary>
''' Pairs a FoodPackages collection with a FoodPackageItems collection, and both start as Nothing
''' until assigned. GetFoodPackage walks FoodPackages in order and returns the first match: with ids
''' 3, 7, 7, a request for 7 yields the first 7. If FoodPackages was never set, the For Each throws
''' NullReferenceException.
''' </summary>
Public Class FoodPackageInfo
    Private mFoodPackages As FoodPackages
    Private mFoodPackageItems As FoodPackageItems

    Public Property FoodPackages() As FoodPackages
        Get
            Return mFoodPackages
        End Get
        Set(ByVal Value As FoodPackages)
            mFoodPackages = Value
        End Set
    End Property

    Public Property FoodPackageItems() As FoodPackageItems
        Get
            Return mFoodPackageItems
        End Get
        Set(ByVal Value As FoodPackageItems)
            mFoodPackageItems = Value
        End Set
    End Property

    'Returns the food package with the given id, or Nothing if the collection holds none.
    Public Function GetFoodPackage(ByVal FoodPackageID As Integer) As FoodPackage

        For Each lFoodPackage As FoodPackage In FoodPackages
            If lFoodPackage.FoodPackageId = FoodPackageID Then
                Return lFoodPackage
            End If
        Next
        Return Nothing
    End Function

End Class
