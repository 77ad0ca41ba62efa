' Pairs an integer food package id with a string base food category id, plus audit user ids and
' dates. Construction runs InitObject, which binds the FoodPackageBaseFoodCategoryMapping
' mappings, loads FieldValues and then resets the fields to 0, empty strings and Date.MinValue.
Imports DRALENIA.BPDS.Base
Imports WIC.FoodInstruments.Mapping

Public Class FoodPackageBaseFoodCategory
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Variables"
    Private mFoodPackageId As Integer
    Private mBaseFoodCategoryId As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date


    ''' <summary>
    ''' The property is spelled FoodpackageId with a lower-case p; VB is case-insensitive, so VB
    ''' callers may write either spelling, and Value in these setters refers to the value parameter.
    ''' </summary>
    Public Property FoodpackageId() As Integer
        Get
            Return mFoodPackageId
        End Get
        Set(ByVal value As Integer)
            mFoodPackageId = Value
        End Set
    End Property

    Public Property BaseFoodCategoryId() As String
        Get
            Return mBaseFoodCategoryId
        End Get
        Set(ByVal value As String)
            mBaseFoodCategoryId = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As Date)
            mModifyDate = Value
        End Set
    End Property
#End Region
#Region "Public Methods"
    Public Sub New()
        InitObject()
    End Sub

    ''' <summary>
    ''' FieldMappings must be set before FieldValues.Load is called with it; the field resets follow
    ''' so they hold when the constructor returns.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = FoodPackageBaseFoodCategoryMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mFoodPackageId = 0
        mBaseFoodCategoryId = ""
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
    End Sub

    Public Overrides Sub Verify()
    End Sub
#End Region
End Class
