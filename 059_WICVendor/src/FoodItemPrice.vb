' Holds the maximum and average Decimal prices for a food instrument type code within a peer group
' code. InitObject attaches FoodItemPriceMapping, loads it into FieldValues and resets the fields.
' The constructor body is empty, and Verify adds no checks.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class FoodItemPrice
    Inherits BusinessObject

#Region " Private Members "

    Private mPeerGroupCode As Integer
    Private mFoodInstrumentTypeCode As String
    ''' <summary>
    ''' The two prices are independent; nothing here keeps AveragePrice at or below MaxPrice.
    ''' </summary>
    Private mMaxPrice As Decimal
    Private mAveragePrice As Decimal

#End Region

#Region " Accessors "

    Public Property PeerGroupCode() As Integer
        Get
            Return mPeerGroupCode
        End Get
        Set(ByVal value As Integer)
            mPeerGroupCode = value
        End Set
    End Property

    Public Property FoodInstrumentTypeCode() As String
        Get
            Return mFoodInstrumentTypeCode
        End Get
        Set(ByVal value As String)
            mFoodInstrumentTypeCode = value
        End Set
    End Property

    Public Property MaxPrice() As Decimal
        Get
            Return mMaxPrice
        End Get
        Set(ByVal value As Decimal)
            mMaxPrice = value
        End Set
    End Property

    Public Property AveragePrice() As Decimal
        Get
            Return mAveragePrice
        End Get
        Set(ByVal value As Decimal)
            mAveragePrice = value
        End Set
    End Property

#End Region

#Region " Construction "

    Public Sub New()

    End Sub

#End Region

#Region " Methods "

    Protected Overrides Sub InitObject()

        ' The mappings must be set before FieldValues.Load, which reads MyBase.FieldMappings.
        MyBase.FieldMappings = FoodItemPriceMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)

        ' Nothing for an Integer is 0 and for a Decimal is 0D, so the peer group code and both
        ' prices start at zero while the type code starts as an empty string.
        mPeerGroupCode = Nothing
        mFoodInstrumentTypeCode = ""
        mMaxPrice = Nothing
        mAveragePrice = Nothing

    End Sub

    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
