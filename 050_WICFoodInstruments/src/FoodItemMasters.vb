''' <summary>
''' Bundles four reference collections (base food categories, food distribution items, milk
''' substitution types and age categories) so they can be handed around as one object. The
''' constructor creates a new instance of each collection, so the getters return an object until a
''' setter assigns a different one or Nothing. Each setter replaces the whole reference, and whoever
''' holds the previous collection keeps it unchanged.
''' </summary>
Public Class FoodItemMasters

    Private mBaseFoodCategories As BaseFoodCategories
    Private mFoodDistributionItems As FooddistributionItems
    Private mMilkSubstitutionTypes As MilkSubstitutionTypes
    Private mAgeCategories As WIC.Common.AgeCategories


    Public Property BaseFoodCategories() As BaseFoodCategories
        Get
            Return mBaseFoodCategories
        End Get
        Set(ByVal Value As BaseFoodCategories)
            mBaseFoodCategories = Value
        End Set
    End Property

    Public Property FooddistributionItems() As FooddistributionItems
        Get
            Return mFoodDistributionItems
        End Get
        Set(ByVal Value As FooddistributionItems)
            mFoodDistributionItems = Value
        End Set
    End Property

    Public Property MilkSubstitutionTypes() As MilkSubstitutionTypes
        Get
            Return mMilkSubstitutionTypes
        End Get
        Set(ByVal Value As MilkSubstitutionTypes)
            mMilkSubstitutionTypes = Value
        End Set
    End Property

    Public Property AgeCategories() As WIC.Common.AgeCategories
        Get
            Return mAgeCategories
        End Get
        Set(ByVal Value As WIC.Common.AgeCategories)
            mAgeCategories = Value
        End Set
    End Property

    Public Sub New()
        mBaseFoodCategories = New BaseFoodCategories
        mAgeCategories = New WIC.Common.AgeCategories
        mMilkSubstitutionTypes = New MilkSubstitutionTypes
        mFoodDistributionItems = New FooddistributionItems
    End Sub

End Class
