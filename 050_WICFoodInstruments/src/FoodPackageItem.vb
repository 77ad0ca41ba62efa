' Describes one line of a food package: the package id it refers to, a base food category id, a
' food item id and a suggested quantity, plus audit user ids and dates. It has its own
' FoodPackageItemId in addition to that FoodPackageId. Construction runs InitObject, which binds
' the FoodPackageItemMapping mappings, loads FieldValues from them and then resets every field to
' 0, an empty string or Date.MinValue.
Imports DRALENIA.BPDS.Base
Imports WIC.FoodInstruments.Mapping

Public Class FoodPackageItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Private Members"
    Private mFoodPackageItemId As Integer
    Private mFoodPackageId As Integer
    ''' <summary>
    ''' The base food category id is a String, the same type FoodPackageBaseFoodCategory uses for
    ''' that id, while FoodItemId is an Integer.
    ''' </summary>
    Private mBaseFoodCategoryId As String
    Private mFoodItemId As Integer
    ''' <summary>
    ''' Suggested quantity is Decimal, so fractional amounts keep their exact value; it starts at 0.
    ''' </summary>
    Private mSuggestedQuantity As Decimal
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region
#Region "Public Properties"
    Public Property FoodPackageItemId() As Integer
        Get
            Return mFoodPackageItemId
        End Get
        Set(ByVal Value As Integer)
            mFoodPackageItemId = Value
        End Set
    End Property

    Public Property FoodPackageId() As Integer
        Get
            Return mFoodPackageId
        End Get
        Set(ByVal Value As Integer)
            mFoodPackageId = Value
        End Set
    End Property

    Public Property BaseFoodCategoryId() As String
        Get
            Return mBaseFoodCategoryId
        End Get
        Set(ByVal Value As String)
            mBaseFoodCategoryId = Value
        End Set
    End Property

    Public Property FoodItemId() As Integer
        Get
            Return mFoodItemId
        End Get
        Set(ByVal Value As Integer)
            mFoodItemId = Value
        End Set
    End Property

    Public Property SuggestedQuantity() As Decimal
        Get
            Return mSuggestedQuantity
        End Get
        Set(ByVal Value As Decimal)
            mSuggestedQuantity = Value
        End Set
    End Property


    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

#End Region
#Region "Public Methods"
    Public Sub New()
        InitObject()
    End Sub

    ''' <summary>
    ''' The mapping set is assigned before FieldValues.Load uses it, and the private fields are
    ''' reset only after that load.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = FoodPackageItemMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mFoodPackageItemId = 0
        mFoodPackageId = 0
        mBaseFoodCategoryId = ""
        mFoodItemId = 0
        mSuggestedQuantity = 0
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
    End Sub

    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
