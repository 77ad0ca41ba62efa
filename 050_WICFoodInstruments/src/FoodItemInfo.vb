''' <summary>
''' Aggregate business object that equates to a food item description with many sub tables. 
''' </summary>
Public Class FoodItemInfo

    ''' <summary>
    ''' Every part is created here, so a new aggregate has no Nothing members until a setter assigns
    ''' one. The FoodItem runs InitObject in its own constructor, while the FoodItemFormula does
    ''' not.
    ''' </summary>
    Public sub new

        Me.mFoodItem = new FoodItem()
        Me.mFoodItemFormula = new FoodItemFormula()
        Me.mItemPurchaseSizes = new ItemPurchaseSizes()
        Me.mDefaultFoodItems = new DefaultFoodItems()

    End Sub

#Region " Private Data Members "
    Private mFoodItem As FoodItem
    Private mFoodItemFormula As FoodItemFormula
    Private mItemPurchaseSizes As ItemPurchaseSizes
    Private mDefaultFoodItems As DefaultFoodItems
#End Region

#Region " Public Properties "
    ''' <summary>
    ''' The setters replace a part wholesale and accept Nothing, which the constructor's guarantee
    ''' of non-Nothing parts does not cover.
    ''' </summary>
    Public Property FoodItem() As FoodItem
        Get
            Return mFoodItem
        End Get
        Set(ByVal Value As FoodItem)
            mFoodItem = Value
        End Set
    End Property

    Public Property FoodItemFormula() As FoodItemFormula
        Get
            Return mFoodItemFormula
        End Get
        Set(ByVal Value As FoodItemFormula)
            mFoodItemFormula = Value
        End Set
    End Property

    Public Property ItemPurchaseSizes() As ItemPurchaseSizes
        Get
            Return mItemPurchaseSizes
        End Get
        Set(ByVal Value As ItemPurchaseSizes)
            mItemPurchaseSizes = Value
        End Set
    End Property

    Public Property DefaultFoodItems() As DefaultFoodItems
        Get
            Return mDefaultFoodItems
        End Get
        Set(ByVal Value As DefaultFoodItems)
            mDefaultFoodItems = Value
        End Set
    End Property
#End Region

End Class
