' Represents one food package: its id, description, the WIC status code and age category it
' applies to, a milk quantity and a total quantity, plus audit user ids and dates. Construction
' runs InitObject, which binds the mappings from FoodPackageMapping, loads FieldValues from them
' and then resets the private fields.
Imports DRALENIA.BPDS.Base
Imports WIC.FoodInstruments.Mapping

Public Class FoodPackage
    Inherits DRALENIA.BPDS.BusinessObject

    Private mFoodPackageId As Integer
    Private mDescription As String
    Private mWicStatusCode As String
    Private mAgeCategoryId As String
    Private mMilkQuantity As Integer
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

    ''' <summary>
    ''' TotalQuantity sits outside the Public Properties region and is not reset by InitObject, so a
    ''' new package holds the Integer default of 0 here.
    ''' </summary>
    Public Property TotalQuantity() As Integer
        Get
            Return mTotalQuantity
        End Get
        Set(ByVal Value As Integer)
            mTotalQuantity = Value
        End Set
    End Property

    Private mTotalQuantity As Integer

#Region "Public Properties"
    Public Property FoodPackageId() As Integer
        Get
            Return mFoodPackageId
        End Get
        Set(ByVal Value As Integer)
            mFoodPackageId = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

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

    ''' <summary>
    ''' Milk quantity is a whole number, unlike the Decimal quantities used for food item limits.
    ''' </summary>
    Public Property MilkQuantity() As Integer
        Get
            Return mMilkQuantity
        End Get
        Set(ByVal Value As Integer)
            mMilkQuantity = Value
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
    ''' <summary>
    ''' Does nothing beyond InitObject, so every default below applies to each new instance.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

    ''' <summary>
    ''' Mappings are assigned and loaded before the fields are reset, because FieldValues.Load takes
    ''' the FieldMappings just assigned.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = FoodPackageMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mFoodPackageId = 0
        mDescription = ""
        mWicStatusCode = ""
        mAgeCategoryId = ""
        mCreateUserId = ""
        mMilkQuantity = 0
        ' Date cannot hold Nothing, so comparing with Date.MinValue is how to tell that no date
        ' was assigned.
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
    End Sub

    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
