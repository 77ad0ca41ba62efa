' Groups a collection of vendor ranking rows with two grand totals, a count of redeemed checks and
' a redeemed amount. It is a plain holder, not a business object, and has no constructor or
' InitObject.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS

Public Class VendorRankingInfo


#Region " Property Declarations "

    ''' <summary>
    ''' Starts as Nothing; no code in this class creates the collection, so callers must assign it
    ''' before indexing into it.
    ''' </summary>
    Private mVendorRankingListItems As VendorRankingListItems
    ''' <summary>
    ''' The totals are stored exactly as assigned and are not computed from the items.
    ''' </summary>
    Private mRedeemedChecksTotal As Integer
    Private mRedeemedAmountTotal As Decimal

#End Region

#Region " Property Accessors "

    Public Property VendorRankingListItems() As VendorRankingListItems
        Get
            Return mVendorRankingListItems
        End Get
        Set(ByVal Value As VendorRankingListItems)
            mVendorRankingListItems = Value
        End Set
    End Property

    Public Property RedeemedChecksTotal() As Integer
        Get
            Return mRedeemedChecksTotal
        End Get
        Set(ByVal Value As Integer)
            mRedeemedChecksTotal = Value
        End Set
    End Property

    Public Property RedeemedAmountTotal() As Decimal
        Get
            Return mRedeemedAmountTotal
        End Get
        Set(ByVal Value As Decimal)
            mRedeemedAmountTotal = Value
        End Set
    End Property
#End Region
End Class
