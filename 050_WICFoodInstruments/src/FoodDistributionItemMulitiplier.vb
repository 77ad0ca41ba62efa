' Holds a multiplier linking a distribution item to a child distribution item and a food category,
' along with who created and last changed the record and when. The constructor runs InitObject,
' which sets FieldMappings from the multiplier mapping and resets every field. FoodCategoryId and
' the three description properties carry XmlIgnore, so XML serialization writes only the two item
' ids, the multiplier and the create and modify fields.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports System.Xml.Serialization

Public Class FoodDistributionItemMulitiplier
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Variables "

    Private mDistributionItemId As Int32

    Private mChildDistributionItemId As Int32

    Private mFoodCategoryId As String

    Private mMultiplier As Double

    Private mCreateUserId As String

    Private mCreateDate As Date

    Private mModifyUserId As String

    Private mModifyDate As Date

    Private mParentDescription As String
    Private mChildDescription As String
    Private mFoodCategoryDescription As String


#End Region

#Region " Public Properties "

    Public Property DistributionItemId As Int32
        Get
            Return mDistributionItemId
        End Get
        Set(Value As Int32)
            mDistributionItemId = Value
        End Set
    End Property
    Public Property ChildDistributionItemId As Int32
        Get
            Return mChildDistributionItemId
        End Get
        Set(Value As Int32)
            mChildDistributionItemId = Value
        End Set
    End Property
    ''' <summary>
    ''' With XmlIgnore, an instance read back from XML has this value as String.Empty, because
    ''' XmlSerializer builds it through the parameterless constructor and InitObject sets that
    ''' default.
    ''' </summary>
    <XmlIgnore()> _
    Public Property FoodCategoryId As String
        Get
            Return mFoodCategoryId
        End Get
        Set(Value As String)
            mFoodCategoryId = Value
        End Set
    End Property
    Public Property Multiplier As Double
        Get
            Return mMultiplier
        End Get
        Set(Value As Double)
            mMultiplier = Value
        End Set
    End Property
    ''' <summary>
    ''' The create and modify user ids and dates are plain stored values; nothing in this class
    ''' fills them beyond their InitObject defaults.
    ''' </summary>
    Public Property CreateUserId As String
        Get
            Return mCreateUserId
        End Get
        Set(Value As String)
            mCreateUserId = Value
        End Set
    End Property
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

    ''' <summary>
    ''' The parent, child and food category description texts are not written to XML, so they come
    ''' back empty after an XML round trip.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ParentDescription As String
        Get
            Return mParentDescription
        End Get
        Set(Value As String)
            mParentDescription = Value
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ChildDescription As String
        Get
            Return mChildDescription
        End Get
        Set(Value As String)
            mChildDescription = Value
        End Set
    End Property
    <XmlIgnore()> _
    Public Property FoodCategoryDescription As String
        Get
            Return mFoodCategoryDescription
        End Get
        Set(Value As String)
            mFoodCategoryDescription = Value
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
    ''' Each instance, including one created by XmlSerializer, starts from the InitObject defaults.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region " Create, Save, Delete "


    ''' <summary>
    ''' initialize private variables
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub InitObject()
        ' Nothing leaves both ids and Multiplier at 0 and both dates at Date.MinValue; every
        ' string field starts as String.Empty.
        MyBase.FieldMappings = (New Mapping.FoodDistributionItemMultiplierMapping).GetMappings
        mDistributionItemId = Nothing
        mChildDistributionItemId = Nothing
        mFoodCategoryId = String.Empty
        mMultiplier = Nothing
        mCreateUserId = String.Empty
        mCreateDate = Nothing
        mModifyUserId = String.Empty
        mModifyDate = Nothing
        mParentDescription = String.Empty
        mChildDescription = String.Empty
        mFoodCategoryDescription = String.Empty
    End Sub

    ''' <summary>
    ''' verify property data
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
