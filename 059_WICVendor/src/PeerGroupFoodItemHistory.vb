' Records a snapshot of a peer group food item's prices and basket settings, stamped with a
' ChangedTime string and audit values, as a serializable business object. It carries the same
' price and basket fields as PeerGroupFoodItem. Unlike that class, it names the group by a string
' PeerGroupCode instead of an integer ID. InitObject loads the history mappings into FieldValues
' before clearing each field to empty, zero, False or DateTime.MinValue.
Imports DRALENIA
Imports WIC.Vendor.Mapping

' -----------------------------------------------------
' Class: PeerGroupFoodItemHistory
' Description: Properties for the PeerGroupFoodItemHistory
'
' -----------------------------------------------------
<Serializable()> _
Public Class PeerGroupFoodItemHistory
    Inherits BPDS.BusinessObject

    ''' <summary>
    ''' PeerGroupCode is a String here, whereas PeerGroup and the price item hold it as an Integer,
    ''' so comparisons across them need a conversion.
    ''' </summary>
    Private mPeerGroupCode As String
    Private mDistributionItemId As Integer
    ''' <summary>
    ''' The change moment is stored as text, not DateTime. Sorting or comparing history rows by it
    ''' therefore follows string order unless the value is converted first.
    ''' </summary>
    Private mChangedTime As String
    Private mAveragePrice As Decimal
    Private mOverridePrice As Decimal
    ''' <summary>
    ''' Decimal is a value type, so each history object holds its own price values, independent of
    ''' any other object.
    ''' </summary>
    Private mMaxPrice As Decimal
    Private mIsInFoodBasket As Boolean
    ''' <summary>
    ''' The basket flag and quantity are separate values, mirroring PeerGroupFoodItem, and neither
    ''' constrains the other.
    ''' </summary>
    Private mFoodBasketQuantity As Integer
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

    ''' <summary>
    ''' Get/Set the PeerGroupCode value.
    ''' </summary>
    Public Property PeerGroupCode() As String
        Get
            Return mPeerGroupCode
        End Get

        Set(ByVal Value As String)
            mPeerGroupCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the DistributionItemId value.
    ''' </summary>
    Public Property DistributionItemId() As Integer
        Get
            Return mDistributionItemId
        End Get

        Set(ByVal Value As Integer)
            mDistributionItemId = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the ChangedTime value.
    ''' </summary>
    Public Property ChangedTime() As String
        Get
            Return mChangedTime
        End Get

        Set(ByVal Value As String)
            mChangedTime = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the AveragePrice value.
    ''' </summary>
    Public Property AveragePrice() As Decimal
        Get
            Return mAveragePrice
        End Get

        Set(ByVal Value As Decimal)
            mAveragePrice = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the OverridePrice value.
    ''' </summary>
    Public Property OverridePrice() As Decimal
        Get
            Return mOverridePrice
        End Get

        Set(ByVal Value As Decimal)
            mOverridePrice = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the MaxPrice value.
    ''' </summary>
    Public Property MaxPrice() As Decimal
        Get
            Return mMaxPrice
        End Get

        Set(ByVal Value As Decimal)
            mMaxPrice = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the IsInFoodBasket value.
    ''' </summary>
    Public Property IsInFoodBasket() As Boolean
        Get
            Return mIsInFoodBasket
        End Get

        Set(ByVal Value As Boolean)
            mIsInFoodBasket = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the FoodBasketQuantity value.
    ''' </summary>
    Public Property FoodBasketQuantity() As Integer
        Get
            Return mFoodBasketQuantity
        End Get

        Set(ByVal Value As Integer)
            mFoodBasketQuantity = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the UpdateRecordCode value.
    ''' </summary>
    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get

        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the CreateUserId value.
    ''' </summary>
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get

        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the CreateDate value.
    ''' </summary>
    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get

        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the ModifyUserId value.
    ''' </summary>
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get

        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the ModifyDate value.
    ''' </summary>
    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get

        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property
    ''' <summary>
    ''' Initializes new PeerGroupFoodItemHistory.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()
        ' FieldMappings must be set before FieldValues.Load, which reads it on the next line.
        FieldMappings = PeerGroupFoodItemHistoryMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mPeerGroupCode = ""
        ' Nothing gives the Integer and Decimal fields 0 and the Boolean False, the same results
        ' as writing the literals.
        mDistributionItemId = Nothing
        mChangedTime = ""
        mAveragePrice = Nothing
        mOverridePrice = Nothing
        mMaxPrice = Nothing
        mIsInFoodBasket = False
        mFoodBasketQuantity = Nothing
        mUpdateRecordCode = ""
        mCreateUserId = ""
        ' Time-only date literal, equal to DateTime.MinValue.
        mCreateDate = #12:00:00 AM#
        mModifyUserId = ""
        mModifyDate = #12:00:00 AM#
    End Sub


    ''' <summary>
    ''' No rules are enforced; every snapshot is accepted as set.
    ''' </summary>
    Public Overrides Sub Verify()
        'nothing to verify
    End Sub
End Class
