' Holds one priced food item for a vendor, alongside the average and maximum prices it is set
' against, food-basket flags and sort and grouping values. Most properties simply store their
' field. AveragePercent and MaxPercent instead compute, on each read, how far VendorPrice lies
' from AveragePrice or MaxPrice through CalculatePercentage. AveragePercentValue and
' MaxPercentValue parse that text back into a number. The constructor calls InitObject to load the
' column mappings and reset all fields, and Verify checks nothing.
Imports WIC.Vendor.Mapping
Imports System.Xml.Serialization

Imports Wic.Common

Public Class VendorFoodPriceListItem
    Inherits DRALENIA.BPDS.BusinessObject

    Private mVendorId As String
    Private mDistributionItemId As Integer
    Private mDescription As String
    Private mVendorQtyPrice As Decimal
    Private mVendorPrice As Decimal
    Private mCurrentPrice As String
    Private mAverageQtyPrice As Decimal
    Private mAveragePrice As Decimal
    Private mAveragePercent As String
    Private mMaxPrice As Decimal
    Private mMaxPercent As String
    Private mIsFoodBasketItem As Boolean
    Private mFoodBasketQuantity As Integer
    Private mIsIncludedInAverage As Boolean
    Private mPeerGroup As Integer
    Private mLastUpdatedDate As Date
    Private mActive As Boolean
    Private mBaseFoodCategoryId As String
    Private mPriceSurveySortValue As Integer


    Public Property BaseFoodCategoryId() As String
        Get
            Return Me.mBaseFoodCategoryId
        End Get
        Set(ByVal Value As String)
            Me.mBaseFoodCategoryId = Value
        End Set
    End Property


    Public Property Active() As Boolean
        Get
            Return Me.mActive
        End Get
        Set(ByVal Value As Boolean)
            Me.mActive = Value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return Me.mVendorId
        End Get
        Set(ByVal Value As String)
            Me.mVendorId = Value
        End Set
    End Property

    Public Property PeerGroup() As Integer
        Get
            Return Me.mPeerGroup
        End Get
        Set(ByVal Value As Integer)
            Me.mPeerGroup = Value
        End Set
    End Property

    Public Property PriceSurveySortValue() As Integer
        Get
            Return Me.mPriceSurveySortValue
        End Get
        Set(ByVal Value As Integer)
            Me.mPriceSurveySortValue = Value
        End Set
    End Property

    Public Property DistributionItemId() As Integer
        Get
            Return Me.mDistributionItemId
        End Get
        Set(ByVal Value As Integer)
            Me.mDistributionItemId = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return Me.mDescription
        End Get
        Set(ByVal Value As String)
            Me.mDescription = Value
        End Set
    End Property

    Public Property VendorPrice() As Decimal
        Get
            Return Me.mVendorPrice
        End Get
        Set(ByVal value As Decimal)
            Me.mVendorPrice = value

        End Set
    End Property

    Public Property CurrentPrice() As String
        Get
            Return Me.mCurrentPrice
        End Get
        Set(ByVal Value As String)
            Me.mCurrentPrice = Value
        End Set
    End Property

    Public Property AveragePrice() As Decimal
        Get
            Return Me.mAveragePrice
        End Get
        Set(ByVal Value As Decimal)
            Me.mAveragePrice = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter computes its text from VendorPrice and AveragePrice on every read, so it follows
    ''' any later change to either price.
    ''' </summary>
    Public Property AveragePercent() As String
        Get
            Return CalculatePercentage(Me.mVendorPrice, Me.mAveragePrice)
        End Get
        Set(ByVal Value As String)
            Me.mAveragePercent = Value
        End Set
    End Property
    ''' <summary>
    ''' Excluded from XML. It removes "%" from AveragePercent and parses the rest, so "25%" gives
    ''' 25. Double.MinValue means no percentage: either price is 0, or the text does not parse.
    ''' </summary>
    <XmlIgnoreAttribute()>
    Public ReadOnly Property AveragePercentValue() As Double
        Get
            If String.IsNullOrEmpty(Me.AveragePercent) Then
                Return Double.MinValue
            End If

            Dim dAverage As Double
            Try
                Dim sAverage As String = Me.AveragePercent.Replace("%", "")
                dAverage = Double.Parse(sAverage)

            Catch ex As Exception
                dAverage = Double.MinValue

            End Try
            Return dAverage
        End Get
    End Property

    Public Property MaxPrice() As Decimal
        Get
            Return Me.mMaxPrice
        End Get
        Set(ByVal Value As Decimal)
            Me.mMaxPrice = Value
        End Set
    End Property

    ''' <summary>
    ''' Computed from VendorPrice and MaxPrice on every read, in the same way as AveragePercent.
    ''' </summary>
    Public Property MaxPercent() As String

        Get
            Return CalculatePercentage(Me.mVendorPrice, Me.mMaxPrice)
        End Get
        Set(ByVal value As String)
            Me.mMaxPercent = value
        End Set
    End Property

    ''' <summary>
    ''' Uses the same parsing and Double.MinValue fallback as AveragePercentValue, applied to
    ''' MaxPercent.
    ''' </summary>
    <XmlIgnoreAttribute()>
    Public ReadOnly Property MaxPercentValue() As Double
        Get
            If String.IsNullOrEmpty(Me.MaxPercent) Then
                Return Double.MinValue
            End If

            Dim dMax As Double
            Try
                Dim sMax As String = Me.MaxPercent.Replace("%", "")
                dMax = Double.Parse(sMax)

            Catch ex As Exception
                dMax = Double.MinValue

            End Try
            Return dMax
        End Get
    End Property

    Public Property IsFoodBasketItem() As Boolean
        Get
            Return Me.mIsFoodBasketItem
        End Get
        Set(ByVal Value As Boolean)
            Me.mIsFoodBasketItem = Value
        End Set
    End Property


    Public Property FoodBasketQuantity() As Integer
        Get
            Return Me.mFoodBasketQuantity
        End Get
        Set(ByVal Value As Integer)
            Me.mFoodBasketQuantity = Value
        End Set
    End Property

    Public Property IsIncludedInAverage() As Boolean
        Get
            Return Me.mIsIncludedInAverage
        End Get
        Set(ByVal Value As Boolean)
            Me.mIsIncludedInAverage = Value
        End Set
    End Property

    Public Property LastUpdatedDate() As Date
        Get
            Return Me.mLastUpdatedDate
        End Get
        Set(ByVal Value As Date)
            Me.mLastUpdatedDate = Value
        End Set
    End Property

    Public Property VendorQtyPrice() As Decimal
        Get
            Return Me.mVendorQtyPrice
        End Get
        Set(ByVal value As Decimal)
            Me.mVendorQtyPrice = value
        End Set
    End Property

    Public Property AverageQtyPrice() As Decimal
        Get
            Return Me.mAverageQtyPrice
        End Get
        Set(ByVal Value As Decimal)
            Me.mAverageQtyPrice = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub

    ''' <summary>
    ''' FieldMappings must be assigned before FieldValues.Load, which is passed them. Strings then
    ''' start as "" rather than Nothing, numbers as 0, flags as False and the last update date as
    ''' Date.MinValue.
    ''' </summary>
    Protected Overrides Sub InitObject()

        MyBase.FieldMappings = VendorFoodPriceListItemMapping.GetMappings
        Me.FieldValues.Load(MyBase.FieldMappings)

        Me.mVendorId = ""
        Me.mPriceSurveySortValue = 0
        Me.mBaseFoodCategoryId = ""
        Me.mDistributionItemId = 0
        Me.mDescription = ""
        Me.mVendorQtyPrice = 0
        Me.mVendorPrice = 0
        Me.mCurrentPrice = ""
        Me.mAverageQtyPrice = 0

        Me.mAveragePrice = 0
        Me.mAveragePercent = ""
        Me.mMaxPrice = 0
        Me.mMaxPercent = ""

        Me.mIsFoodBasketItem = False
        Me.mFoodBasketQuantity = 0
        Me.mIsIncludedInAverage = False
        Me.mPeerGroup = 0
        Me.mLastUpdatedDate = Date.MinValue
        Me.mActive = False
    End Sub

    ''' <summary>
    ''' Left empty: no rule is checked for a price list item.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

    ''' <summary>
    ''' Returns how far currentPrice lies above (positive) or below (negative) newPrice, as a
    ''' percentage of newPrice rounded to two places with "%" appended. Example: 2.50 against 2.00
    ''' gives ((2.50 - 2.00) / 2.00) * 100 = 25, so "25%". Likewise 1.00 against 3.00 gives
    ''' -66.666..., so "-66.67%". Either price being 0 returns "", which also avoids dividing by
    ''' zero.
    ''' </summary>
    Public Function CalculatePercentage(ByVal currentPrice As Decimal, ByVal newPrice As Decimal) As String

        If currentPrice <> 0D And newPrice <> 0D Then
            ' Math.Round on a Double sends exact midpoints to the even digit rather than always
            ' away from zero.
            Dim answer As Decimal = CDec(System.Math.Round(CDbl(((currentPrice - newPrice) / newPrice) * 100D), 2))
            Return answer & "%"
        End If

        Return ""

    End Function

End Class
