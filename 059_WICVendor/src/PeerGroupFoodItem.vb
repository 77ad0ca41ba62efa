' Represents one distribution item's pricing inside a peer group: average, override and maximum
' prices, whether the item is in the food basket and in what quantity, plus a record code and
' audit fields. The class is a serializable business object. Its InitObject loads the
' PeerGroupFoodItemMapping mappings into FieldValues and then zeroes every field.
' PeerGroupFoodItems gives indexed access that returns elements already typed as
' PeerGroupFoodItem.
Imports DRALENIA
Imports WIC.Vendor.Mapping

' -----------------------------------------------------
' Class: PeerGroupFoodItem
' Description: Properties for the PeerGroupFoodItem
'
' -----------------------------------------------------
<Serializable()> _
Public Class PeerGroupFoodItem
    Inherits BPDS.BusinessObject


    ''' <summary>
    ''' The item is tied to its peer group by an integer PeerGroupId here, whereas the price and
    ''' history classes carry a PeerGroupCode property.
    ''' </summary>
    Private mPeerGroupId As Integer
    Private mDistributionItemId As Integer
    ''' <summary>
    ''' Three separate Decimal prices are held side by side. Nothing in this class chooses between
    ''' the override and the average; that choice rests with callers.
    ''' </summary>
    Private mAveragePrice As Decimal
    Private mOverridePrice As Decimal
    Private mMaxPrice As Decimal
    ''' <summary>
    ''' IsInFoodBasket and FoodBasketQuantity are independent fields. Setting one does not change
    ''' the other, so a quantity can be nonzero while the flag is False.
    ''' </summary>
    Private mIsInFoodBasket As Boolean
    Private mFoodBasketQuantity As Integer
    ''' <summary>
    ''' The record code is free text, and its values are not checked here.
    ''' </summary>
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

    ''' <summary>
    ''' Get/Set the PeerGroupId value.
    ''' </summary>

    Public Property PeerGroupId() As Integer
        Get
            Return mPeerGroupId
        End Get

        Set(ByVal Value As Integer)
            mPeerGroupId = Value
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
    ''' Initializes new PeerGroupFoodItem.
    ''' </summary>

    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()
        ' Mappings are assigned first because FieldValues.Load reads FieldMappings on the
        ' following line.
        FieldMappings = PeerGroupFoodItemMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mPeerGroupId = 0
        mDistributionItemId = 0
        ' Nothing on a Decimal yields 0, so all three prices start at zero, like the integer IDs
        ' above.
        mAveragePrice = Nothing
        mOverridePrice = Nothing
        mMaxPrice = Nothing
        mIsInFoodBasket = False
        mFoodBasketQuantity = 0
        mUpdateRecordCode = ""
        mCreateUserId = ""
        ' The time-only date literal evaluates to midnight on 1 January 0001, which is
        ' DateTime.MinValue.
        mCreateDate = #12:00:00 AM#
        mModifyUserId = ""
        mModifyDate = #12:00:00 AM#
    End Sub


    ''' <summary>
    ''' No validation runs, so combinations such as a basket quantity without the basket flag are
    ''' accepted.
    ''' </summary>
    Public Overrides Sub Verify()
        'nothing to verify
    End Sub
End Class

' -----------------------------------------------------
' Class: PeerGroupFoodItems
' Description: Collection class
'
' -----------------------------------------------------
<Serializable()> _
Public Class PeerGroupFoodItems
    Inherits BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Typed indexer. Because it uses Shadows, it applies only through a PeerGroupFoodItems
    ''' reference, and DirectCast throws InvalidCastException for an element that is not a
    ''' PeerGroupFoodItem.
    ''' </summary>
    Public Default Shadows Property Item(ByVal index As Integer) As PeerGroupFoodItem
        Get
            Return DirectCast(MyBase.Item(index), PeerGroupFoodItem)
        End Get
        Set(ByVal Value As PeerGroupFoodItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
