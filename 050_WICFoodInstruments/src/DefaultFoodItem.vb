' Holds one default food item record as a business object. Plain properties store codes, an item
' id, an effective and expiration date pair, a not-allowed flag and create/modify audit data. The
' constructor runs InitObject, so each new instance has its field mappings and starting values
' before use. The mappings come from Mapping.DefaultFoodItemMapping and are loaded into the base
' FieldValues store, while the properties read and write separate private variables.
' DefaultFoodItems gives typed indexed access to collections of these.
Option Explicit On 

Imports DRALENIA.BPDS

Public Class DefaultFoodItem
    Inherits BusinessObject

    Private mWicStatusCode As String
    Private mAgeCategoryId As String
    Private mBaseFoodCategoryId As String
    Private mFoodItemId As Int32
    Private mEffectiveDate As DateTime
    Private mExpirationDate As DateTime
    ''' <summary>
    ''' Not reset in InitObject, so it keeps the Boolean default False on a new instance.
    ''' </summary>
    Private mIsNotAllowed As Boolean
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
        End Set
    End Property

    Public Property AgeCategoryId() As String
        Get
            Return mAgeCategoryId
        End Get
        Set(ByVal Value As String)
            mAgeCategoryId = Value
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

    Public Property FoodItemId() As Int32
        Get
            Return mFoodItemId
        End Get
        Set(ByVal Value As Int32)
            mFoodItemId = Value
        End Set
    End Property

    Public Property EffectiveDate() As Date
        Get
            Return mEffectiveDate
        End Get
        Set(ByVal Value As Date)
            mEffectiveDate = Value
        End Set
    End Property

    Public Property ExpirationDate() As Date
        Get
            Return mExpirationDate
        End Get
        Set(ByVal Value As Date)
            mExpirationDate = Value
        End Set
    End Property

    Public Property IsNotAllowed() As Boolean
        Get
            Return mIsNotAllowed
        End Get
        Set(ByVal Value As Boolean)
            mIsNotAllowed = Value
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

    ''' <summary>
    ''' Calls InitObject directly, so mappings and defaults are in place as soon as the object
    ''' exists.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' Mappings must be assigned before the next line, which loads FieldValues from them.
        Me.FieldMappings = Mapping.DefaultFoodItemMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)

        ' Strings start empty rather than Nothing and dates start at Date.MinValue, so readers get
        ' a value without null checks.
        mWicStatusCode = String.Empty
        mAgeCategoryId = String.Empty
        mBaseFoodCategoryId = String.Empty
        mFoodItemId = 0
        mEffectiveDate = Date.MinValue
        mExpirationDate = Date.MinValue
        mCreateUserId = String.Empty
        mCreateDate = Date.MinValue
        mModifyUserId = String.Empty
        mModifyDate = Date.MinValue
    End Sub

    ''' <summary>
    ''' No checks are made here, so Verify accepts any combination of property values.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class
