' Holds rows for a comparison of average actual prices. Each AveActualPriceComparisonListItem
' names a peer group, a food instrument type, a food item and its quantity, and a vendor id and
' trade name, with integer totals for redemptions and for average price.
' AveActualPriceComparisonListItems is the typed collection of those rows. A new item runs
' InitObject, which loads field values from the mappings of AveActualPriceComparisonMapping and
' zeroes or blanks every field.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS

Public Class AveActualPriceComparisonListItems

    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Shadows the base Item, so callers holding this collection type get an
    ''' AveActualPriceComparisonListItem without casting.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As AveActualPriceComparisonListItem
        Get
            Return MyBase.Item(index)
        End Get
        Set(ByVal value As AveActualPriceComparisonListItem)
            MyBase.Item(index) = value
        End Set
    End Property

End Class

Public Class AveActualPriceComparisonListItem

    Inherits BusinessObject

#Region "Private Variables"


    Private mPeerGroup As String
    Private mFoodInstrumentType As String
    Private mItemQuantity As Integer
    Private mFoodItem As String
    Private mVendorID As String
    Private mTradeName As String
    Private mTotalRedeemed As Integer
    ''' <summary>
    ''' RedeemedOvrAverage and AvgPrice are Integers like TotalRedeemed, so they hold whole numbers
    ''' only.
    ''' </summary>
    Private mRedeemedOvrAverage As Integer
    Private mAvgPrice As Integer


#End Region

#Region "Public Properties"

    Public Property PeerGroup() As String
        Get
            Return mPeerGroup
        End Get
        Set(ByVal value As String)
            mPeerGroup = value
        End Set
    End Property

    Public Property FoodInstrumentType() As String
        Get
            Return mFoodInstrumentType
        End Get
        Set(ByVal value As String)
            mFoodInstrumentType = value
        End Set
    End Property

    Public Property ItemQuantity() As Integer
        Get
            Return mItemQuantity
        End Get
        Set(ByVal value As Integer)
            mItemQuantity = value
        End Set
    End Property

    Public Property FoodItem() As String
        Get
            Return mFoodItem
        End Get
        Set(ByVal value As String)
            mFoodItem = value
        End Set
    End Property

    Public Property VendorID() As String
        Get
            Return mVendorID
        End Get
        Set(ByVal value As String)
            mVendorID = value
        End Set
    End Property

    Public Property TradeName() As String
        Get
            Return mTradeName
        End Get
        Set(ByVal value As String)
            mTradeName = value
        End Set
    End Property

    Public Property TotalRedeemed() As Integer
        Get
            Return mTotalRedeemed
        End Get
        Set(ByVal value As Integer)
            mTotalRedeemed = value
        End Set
    End Property

    Public Property RedeemedOvrAverage() As Integer
        Get
            Return mRedeemedOvrAverage
        End Get
        Set(ByVal value As Integer)
            mRedeemedOvrAverage = value
        End Set
    End Property

    Public Property AvgPrice() As Integer
        Get
            Return mAvgPrice
        End Get
        Set(ByVal value As Integer)
            mAvgPrice = value
        End Set
    End Property


#End Region

    Public Sub New()

        MyBase.New()

        InitObject()

    End Sub

    ''' <summary>
    ''' The mapping class is AveActualPriceComparisonMapping, whose name lacks the ListItem suffix.
    ''' All nine fields are reset after the load: the five strings to empty and the four Integers to
    ''' 0.
    ''' </summary>
    Protected Overrides Sub InitObject()

        FieldMappings = AveActualPriceComparisonMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mPeerGroup = ""
        mFoodInstrumentType = ""
        mItemQuantity = 0
        mFoodItem = ""
        mVendorID = ""
        mTradeName = ""
        mTotalRedeemed = 0
        mRedeemedOvrAverage = 0
        mAvgPrice = 0
    End Sub

    ''' <summary>
    ''' No validation, so Verify returns immediately.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class
