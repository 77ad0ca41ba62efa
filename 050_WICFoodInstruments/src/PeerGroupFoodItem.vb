' Holds one peer group's prices and food-basket details for a single distribution item, plus audit
' fields. PeerGroupFoodItem stores each value in a private field behind a plain property. Its
' InitObject override binds the object to PeerGroupFoodItemMapping and then resets every field to
' an empty string, zero, False or the default date. PeerGroupFoodItems is a typed wrapper over the
' base collection that returns PeerGroupFoodItem from its indexer.
Imports  DRALENIA.BPDS.Base 
''' <summary>
''' Each of the twelve properties matches, by name, the first argument of one entry in
''' PeerGroupFoodItemMapping.
''' </summary>
Public Class PeerGroupFoodItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private "
    Private mPeerGroupId As Integer
    Private mDistributionItemId As Integer
    Private mAveragePrice As Decimal
    Private mOverridePrice As Decimal
    Private mMaxPrice As Decimal
    ''' <summary>
    ''' Kept as a Boolean here, although the mapping declares its column as a one-character String.
    ''' </summary>
    Private mIsInFoodBasket As Boolean
    Private mFoodBasketQuantity As Integer
    ''' <summary>
    ''' This string defaults to empty and is mapped as a one-character column.
    ''' </summary>
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
#End Region

#Region " Public Properties " 
    Public Property PeerGroupId() As Integer
        Get
            Return mPeerGroupId
        End Get
        Set(ByVal Value As Integer)
            mPeerGroupId = Value
        End Set
    End Property
    Public Property DistributionItemId() As Integer
        Get
            Return mDistributionItemId
        End Get
        Set(ByVal Value As Integer)
            mDistributionItemId = Value
        End Set
    End Property
    Public Property AveragePrice() As Decimal
        Get
            Return mAveragePrice
        End Get
        Set(ByVal Value As Decimal)
            mAveragePrice = Value
        End Set
    End Property
    Public Property OverridePrice() As Decimal
        Get
            Return mOverridePrice
        End Get
        Set(ByVal Value As Decimal)
            mOverridePrice = Value
        End Set
    End Property
    Public Property MaxPrice() As Decimal
        Get
            Return mMaxPrice
        End Get
        Set(ByVal Value As Decimal)
            mMaxPrice = Value
        End Set
    End Property
    Public Property IsInFoodBasket() As Boolean
        Get
            Return mIsInFoodBasket
        End Get
        Set(ByVal Value As Boolean)
            mIsInFoodBasket = Value
        End Set
    End Property
    Public Property FoodBasketQuantity() As Integer
        Get
            Return mFoodBasketQuantity
        End Get
        Set(ByVal Value As Integer)
            mFoodBasketQuantity = Value
        End Set
    End Property
    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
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
    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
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
    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property
#End Region

#Region " Constructor "
    Public Sub New()

        MyBase.New()

    End Sub

#End Region

#Region " Public Methods "
    Protected Overrides Sub InitObject()
        ' The mappings are assigned first because FieldValues.Load is handed that same collection
        ' on the next line.
        FieldMappings = WIC.FoodInstruments.Mapping.PeerGroupFoodItemMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mPeerGroupId = 0
        mDistributionItemId = 0
        ' The three prices start at zero, so an object that has not been loaded cannot be told
        ' apart from one whose stored prices are zero.
        mAveragePrice = 0.0
        mOverridePrice = 0.0
        mMaxPrice = 0.0
        mIsInFoodBasket = False
        mFoodBasketQuantity = 0
        mUpdateRecordCode = ""
        mCreateUserId = ""
        ' Nothing assigned to a DateTime field yields DateTime.MinValue, which is the value an
        ' unset audit date reads back as.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing

    End Sub

    ''' <summary>
    ''' This runs no checks, so any combination of property values passes verification.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
Public Class PeerGroupFoodItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection


    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As PeerGroupFoodItem
        Get
            ' CType raises InvalidCastException if the base collection returns something other
            ' than a PeerGroupFoodItem at that index.
            Return CType(MyBase.Item(index), PeerGroupFoodItem)
        End Get
    End Property

End Class
