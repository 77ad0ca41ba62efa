' Carries one vendor's food instrument redemption figures for a month as a serializable business
' object. It also holds fiscal-year check totals and the vendor's name and stamp number. Counts
' are Integers and amounts are Decimals, while month and year values are kept as strings.
' InitObject loads the RedemptionHistoryItemMapping mappings into FieldValues and then resets most
' fields. RedemptionHistoryItems is the typed collection, returning elements already cast to
' RedemptionHistoryItem.
Imports DRALENIA
Imports WIC.Vendor.Mapping

''' <summary>
''' Class for RedemptionHistoryItem
''' </summary>
<Serializable()> _
Public Class RedemptionHistoryItem
    Inherits BPDS.BusinessObject

    Private mVendorId As String
    Private mVendorName As String
    Private mStampNumber As String
    ''' <summary>
    ''' Month and year of redemption share one string, and this class neither parses nor validates
    ''' its layout.
    ''' </summary>
    Private mMonthYearOfRedemption As String
    ''' <summary>
    ''' The count and amount belong to the same month but are set independently; no check ties the
    ''' amount to the count.
    ''' </summary>
    Private mFoodInstrumentsRedeemedCount As Integer
    Private mFoodInstrumentsRedeemedAmount As Decimal
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    ''' <summary>
    ''' CurrentMonth and CurrentYear are separate strings, unlike MonthYearOfRedemption, which
    ''' combines both in one value.
    ''' </summary>
    Private mCurrentMonth As String
    Private mCurrentYear As String
    ''' <summary>
    ''' Fiscal-year totals are held apart from the monthly figures; nothing here sums the monthly
    ''' values into them.
    ''' </summary>
    Private mFiscalYearChecksCount As Integer
    Private mFiscalYearCheckAmount As Decimal
    ''' <summary>
    ''' FiscalDate is not assigned in InitObject, so it keeps the DateTime default,
    ''' DateTime.MinValue, until set.
    ''' </summary>
    Private mFiscalDate As DateTime

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get

        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Public Property VendorName() As String
        Get
            Return mVendorName
        End Get

        Set(ByVal Value As String)
            mVendorName = Value
        End Set
    End Property


    Public Property StampNumber() As String
        Get
            Return mStampNumber
        End Get

        Set(ByVal Value As String)
            mStampNumber = Value
        End Set
    End Property


    ''' <summary>
    ''' example: 1204
    ''' </summary>
    Public Property MonthYearOfRedemption() As String
        Get
            Return mMonthYearOfRedemption
        End Get

        Set(ByVal Value As String)
            mMonthYearOfRedemption = Value
        End Set
    End Property

    ''' <summary>
    ''' current month foodInstruments Redeemed Count
    ''' </summary>
    Public Property FoodInstrumentsRedeemedCount() As Integer
        Get
            Return mFoodInstrumentsRedeemedCount
        End Get

        Set(ByVal Value As Integer)
            mFoodInstrumentsRedeemedCount = Value
        End Set
    End Property

    ''' <summary>
    ''' current month foodInstruments Redeemed Amount
    ''' </summary>
    Public Property FoodInstrumentsRedeemedAmount() As Decimal
        Get
            Return mFoodInstrumentsRedeemedAmount
        End Get

        Set(ByVal Value As Decimal)
            mFoodInstrumentsRedeemedAmount = Value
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

    Public Property CurrentMonth() As String
        Get
            Return mCurrentMonth
        End Get

        Set(ByVal Value As String)
            mCurrentMonth = Value
        End Set
    End Property

    Public Property CurrentYear() As String
        Get
            Return mCurrentYear
        End Get

        Set(ByVal Value As String)
            mCurrentYear = Value
        End Set
    End Property

    ''' <summary>
    ''' current fiscalYearForChecks ChecksCount
    ''' </summary>
    Public Property FiscalYearChecksCount() As Integer
        Get
            Return mFiscalYearChecksCount
        End Get

        Set(ByVal Value As Integer)
            mFiscalYearChecksCount = Value
        End Set
    End Property

    ''' <summary>
    ''' current Fiscal Year For Checks CheckAmount
    ''' </summary>
    Public Property FiscalYearCheckAmount() As Decimal
        Get
            Return mFiscalYearCheckAmount
        End Get

        Set(ByVal Value As Decimal)
            mFiscalYearCheckAmount = Value
        End Set
    End Property
    Public Property FiscalDate() As DateTime
        Get
            Return mFiscalDate
        End Get

        Set(ByVal Value As DateTime)
            mFiscalDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Empty override, so every combination of values is accepted.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

    Protected Overrides Sub InitObject()
        FieldMappings = RedemptionHistoryItemMapping.GetMappings
        ' Mappings are assigned before FieldValues.Load, which reads them.
        FieldValues.Load(FieldMappings)

        mVendorId = ""
        mCurrentMonth = ""
        mCurrentYear = ""
        ' Nothing gives the Decimal amounts and Integer counts a value of 0.
        mFoodInstrumentsRedeemedAmount = Nothing
        mFoodInstrumentsRedeemedCount = Nothing
        mFiscalYearChecksCount = Nothing
        mFiscalYearCheckAmount = Nothing
        mMonthYearOfRedemption = ""
        mUpdateRecordCode = ""
        mCreateUserId = ""
        ' Time-only date literal, equal to DateTime.MinValue.
        mCreateDate = #12:00:00 AM#
        mModifyUserId = ""
        mModifyDate = #12:00:00 AM#
        mVendorName = ""
        mStampNumber = ""
    End Sub
End Class


''' <summary>
''' Collection class of RedemptionHistoryItem
''' </summary>
<Serializable()> _
Public Class RedemptionHistoryItems
    Inherits BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Shadows the base indexer for RedemptionHistoryItems references. DirectCast throws
    ''' InvalidCastException for an element that is not a RedemptionHistoryItem.
    ''' </summary>
    Public Default Shadows Property Item(ByVal index As Integer) As RedemptionHistoryItem
        Get
            Return DirectCast(MyBase.Item(index), RedemptionHistoryItem)
        End Get
        Set(ByVal Value As RedemptionHistoryItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
