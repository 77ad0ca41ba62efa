' Models a distribution item as plain settable fields covering identity, category codes and
' display texts, create and modify stamps, a unit conversion, an inventory audit switch, and two
' delivery switches that each have a price. The constructor calls the overridden InitObject, which
' first gives the base its field mappings from FoodDistributionItemMapping and loads FieldValues
' from them, then resets the private fields. ToString returns the description. No property checks
' a value or ties one field to another.
Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' A distribution item with its category and subcategory codes and audit fields. It also holds the
''' direct ship and service site redemption switches, each with its own price.
''' </summary>
Public Class FoodDistributionItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Variables "
    ''' <summary>
    ''' Starts at 0 after InitObject; the setter takes any Integer.
    ''' </summary>
    Private mDistributionItemId As Integer
    Private mDescription As String
    Private mIsActive As Boolean
    Private mBaseFoodCategoryId As String
    Private mFoodCategoryCd As String
    Private mFoodSubcategoryCd As String
    ''' <summary>
    ''' Display text is kept apart from the code in FoodCategoryCd; setting one never changes the
    ''' other.
    ''' </summary>
    Private mFoodCategoryDisplay As String
    Private mFoodSubcategoryDisplay As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

    Private mBaseFoodCategoryName As String

    Private mEBTCatSubCatUnitConversion As Decimal
    Private mIsIncludeInInventoryAudit As Boolean

    ''' <summary>
    ''' Each switch is independent of its price: DSPrice can hold 4.50 while AllowDirectShip is
    ''' False, and no member here reads the price through the switch.
    ''' </summary>
    Private mAllowDirectShip As Boolean
    Private mDSPrice As Decimal

    ''' <summary>
    ''' The same independence holds for service site redemption and its price.
    ''' </summary>
    Private mAllowServiceSiteRedemption As Boolean
    Private mServiceSiteRedemptionPrice As Decimal

#End Region


#Region " Public Properties "
    Public Property DistributionItemId As Integer
        Get
            Return mDistributionItemId
        End Get
        Set(Value As Integer)
            mDistributionItemId = Value
        End Set
    End Property
    ''' <summary>
    ''' Because ToString returns this value directly, setting it to Nothing makes ToString return
    ''' Nothing rather than empty text.
    ''' </summary>
    Public Property Description As String
        Get
            Return mDescription
        End Get
        Set(Value As String)
            mDescription = Value
        End Set
    End Property
    Public Property IsActive As Boolean
        Get
            Return mIsActive
        End Get
        Set(Value As Boolean)
            mIsActive = Value
        End Set
    End Property
    Public Property BaseFoodCategoryId As String
        Get
            Return mBaseFoodCategoryId
        End Get
        Set(Value As String)
            mBaseFoodCategoryId = Value
        End Set
    End Property
    Public Property FoodCategoryCd As String
        Get
            Return mFoodCategoryCd
        End Get
        Set(Value As String)
            mFoodCategoryCd = Value
        End Set
    End Property
    Public Property FoodSubcategoryCd As String
        Get
            Return mFoodSubcategoryCd
        End Get
        Set(Value As String)
            mFoodSubcategoryCd = Value
        End Set
    End Property
    Public Property FoodCategoryDisplay As String
        Get
            Return mFoodCategoryDisplay
        End Get
        Set(Value As String)
            mFoodCategoryDisplay = Value
        End Set
    End Property
    Public Property FoodSubcategoryDisplay As String
        Get
            Return mFoodSubcategoryDisplay
        End Get
        Set(Value As String)
            mFoodSubcategoryDisplay = Value
        End Set
    End Property
    Public Property CreateUserId As String
        Get
            Return mCreateUserId
        End Get
        Set(Value As String)
            mCreateUserId = Value
        End Set
    End Property
    ''' <summary>
    ''' No stamp is set automatically; CreateDate and ModifyDate change only when a caller assigns
    ''' them.
    ''' </summary>
    Public Property CreateDate As Date
        Get
            Return mCreateDate
        End Get
        Set(Value As Date)
            mCreateDate = Value
        End Set
    End Property
    Public Property ModifyUserId As String
        Get
            Return mModifyUserId
        End Get
        Set(Value As String)
            mModifyUserId = Value
        End Set
    End Property
    Public Property ModifyDate As Date
        Get
            Return mModifyDate
        End Get
        Set(Value As Date)
            mModifyDate = Value
        End Set
    End Property

    Public Property BaseFoodCategoryName As String
        Get
            Return mBaseFoodCategoryName
        End Get
        Set(value As String)
            mBaseFoodCategoryName = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a Decimal that starts at 0; no member of this class multiplies or divides by it.
    ''' </summary>
    Public Property EBTCatSubCatUnitConversion() As Decimal
        Get
            Return mEBTCatSubCatUnitConversion
        End Get
        Set(ByVal Value As Decimal)
            mEBTCatSubCatUnitConversion = Value
        End Set
    End Property

    Public Property IsIncludeInInventoryAudit As Boolean
        Get
            Return mIsIncludeInInventoryAudit
        End Get
        Set(Value As Boolean)
            mIsIncludeInInventoryAudit = Value
        End Set
    End Property

    Public Property AllowDirectShip() As Boolean
        Get
            Return mAllowDirectShip
        End Get
        Set(ByVal Value As Boolean)
            mAllowDirectShip = Value
        End Set
    End Property

    ''' <summary>
    ''' Any Decimal is kept, zero and negative values included.
    ''' </summary>
    Public Property DSPrice() As Decimal
        Get
            Return mDSPrice
        End Get
        Set(ByVal Value As Decimal)
            mDSPrice = Value
        End Set
    End Property

    Public Property AllowServiceSiteRedemption As Boolean
        Get
            Return mAllowServiceSiteRedemption
        End Get
        Set(value As Boolean)
            mAllowServiceSiteRedemption = value
        End Set
    End Property

    Public Property ServiceSiteRedemptionPrice As Decimal
        Get
            Return mServiceSiteRedemptionPrice
        End Get
        Set(value As Decimal)
            mServiceSiteRedemptionPrice = value
        End Set
    End Property

#End Region


#Region " Not Implemented Methods "

#End Region

#Region " NotOverridable Methods "

#End Region

#Region " Overridable Methods "

#End Region

#Region " Constructor "
    ''' <summary>
    ''' List controls and string conversion show the description. A new item shows an empty string.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Description
    End Function

    Public Sub New()
        ' Runs the overridden InitObject, so the base mapping setup and the field resets are done
        ' before the constructor returns.
        InitObject()
    End Sub
#End Region

#Region " Create, Save, Delete "

    ''' <summary>
    ''' initialize private variables 
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub InitObject()
        ' The mappings are set and the field values loaded before the private fields are reset.
        MyBase.FieldMappings = (New Mapping.FoodDistributionItemMapping()).GetMappings()
        ' Load takes the mappings assigned by the statement just before it, so these two steps
        ' must stay in this order.
        MyBase.FieldValues.Load(MyBase.FieldMappings)
        ' Nothing gives 0 for Integer and Decimal, False for Boolean, and Date.MinValue for the
        ' dates.
        mDistributionItemId = Nothing
        ' Text codes start as an empty string, while the id, the switches and the dates take their
        ' type's default through Nothing.
        mDescription = ""
        mIsActive = Nothing
        mBaseFoodCategoryId = ""
        ' FoodCategoryDisplay, FoodSubcategoryDisplay and BaseFoodCategoryName are not reset here.
        ' They read Nothing until set.
        mFoodCategoryCd = ""
        mFoodSubcategoryCd = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing

        ' The unit conversion and both prices read 0 until they are set.
        mEBTCatSubCatUnitConversion = Nothing
        mIsIncludeInInventoryAudit = Nothing

        ' False and Nothing give the same Boolean value, so this switch starts off just like the
        ' service site switch.
        mAllowDirectShip = False
        mDSPrice = Nothing

        mAllowServiceSiteRedemption = Nothing
        mServiceSiteRedemptionPrice = Nothing
    End Sub

    ''' <summary>
    ''' verify objects are correct
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
