' Holds one food basket line with these values: a distribution id, two description strings, a peer
' group id, an in-basket flag, a quantity, average, override and maximum Decimal prices, a price
' survey sort value, and a last-modified user and date. InitObject attaches FoodBasketItemMapping
' to the base, loads it into FieldValues and resets every field; the prices are set to zero by
' assigning Nothing. The constructor body is empty, and Verify adds no checks.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class FoodBasketItem
    Inherits BusinessObject

#Region " Accessors "

    ''' <summary>
    ''' An Integer sort key kept alongside the mapped columns; InitObject resets it to 0 along with
    ''' the other fields.
    ''' </summary>
    Private mPriceSurveySortValue As Integer
    Public Property PriceSurveySortValue() As Integer
        Get
            Return mPriceSurveySortValue
        End Get
        Set(ByVal Value As Integer)
            mPriceSurveySortValue = Value
        End Set
    End Property


    Private mDistributionId As Integer

    Public Property DistributionId() As Integer
        Get
            Return mDistributionId
        End Get
        Set(ByVal Value As Integer)
            mDistributionId = Value
        End Set
    End Property

    Private mDescription As String

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    Private mDescription2 As String

    Public Property Description2() As String
        Get
            Return mDescription2
        End Get
        Set(ByVal Value As String)
            mDescription2 = Value
        End Set
    End Property

    Private mPeerGroupId As Integer

    Public Property PeerGroupId() As Integer
        Get
            Return mPeerGroupId
        End Get
        Set(ByVal Value As Integer)
            mPeerGroupId = Value
        End Set
    End Property

    Private mIsInFoodBasket As Boolean

    Public Property IsInFoodBasket() As Boolean
        Get
            Return mIsInFoodBasket
        End Get
        Set(ByVal Value As Boolean)
            mIsInFoodBasket = Value
        End Set
    End Property

    ''' <summary>
    ''' Quantity is an Integer with no lower or upper bound enforced by this class.
    ''' </summary>
    Private mQuantity As Integer

    Public Property Quantity() As Integer
        Get
            Return mQuantity
        End Get
        Set(ByVal Value As Integer)
            mQuantity = Value
        End Set
    End Property

    Private mAveragePrice As Decimal

    Public Property AveragePrice() As Decimal
        Get
            Return mAveragePrice
        End Get
        Set(ByVal Value As Decimal)
            mAveragePrice = Value
        End Set
    End Property

    ''' <summary>
    ''' The three prices are independent Decimal fields; no setter derives one from another or
    ''' checks that AveragePrice or OverridePrice stays at or below MaxPrice.
    ''' </summary>
    Private mOverridePrice As Decimal

    Public Property OverridePrice() As Decimal
        Get
            Return mOverridePrice
        End Get
        Set(ByVal Value As Decimal)
            mOverridePrice = Value
        End Set
    End Property

    Private mMaxPrice As Decimal

    Public Property MaxPrice() As Decimal
        Get
            Return mMaxPrice
        End Get
        Set(ByVal Value As Decimal)
            mMaxPrice = Value
        End Set
    End Property

    Private mLastModifiedUser As String

    Public Property LastModifiedUser() As String
        Get
            Return mLastModifiedUser
        End Get
        Set(ByVal Value As String)
            mLastModifiedUser = Value
        End Set
    End Property

    Private mLastModifiedDate As DateTime

    Public Property LastModifiedDate() As DateTime
        Get
            Return mLastModifiedDate
        End Get
        Set(ByVal Value As DateTime)
            mLastModifiedDate = Value
        End Set
    End Property

#End Region

#Region " Construction "

    ''' <summary>
    ''' The empty body calls nothing; the field defaults come only from InitObject.
    ''' </summary>
    Public Sub New()

    End Sub

#End Region

#Region " Methods "

    Protected Overrides Sub InitObject()

        ' FieldValues.Load must follow the assignment because it reads MyBase.FieldMappings.
        MyBase.FieldMappings = FoodBasketItemMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)

        mDistributionId = 0
        mPeerGroupId = 0

        mDescription = String.Empty
        mDescription2 = String.Empty
        mIsInFoodBasket = False
        mQuantity = 0
        ' Nothing for a Decimal is 0D, so all three prices start at zero, and a zero price cannot
        ' be told apart from one never set.
        mAveragePrice = Nothing
        mOverridePrice = Nothing
        mMaxPrice = Nothing
        mLastModifiedUser = String.Empty
        ' LastModifiedDate starts at DateTime.MinValue, the value that marks a date not yet
        ' recorded.
        mLastModifiedDate = DateTime.MinValue

        mPriceSurveySortValue = 0
    End Sub

    ''' <summary>
    ''' The empty body means Verify accepts any quantity and any combination of prices.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
