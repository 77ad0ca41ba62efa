''' <summary>
''' Holds one price entry for a vendor: vendor id, price list date, a distribution item id, the
''' price as a Decimal, a flag for inclusion in an average, a current price kept as a string, and
''' create and modify audit fields. Construction calls InitObject, which loads FieldValues from
''' Mapping.VendorPriceMapping and zeroes or blanks each field. VendorPrices gives typed indexed
''' access to a collection of entries.
''' </summary>
Public Class VendorPrice
    Inherits DRALENIA.BPDS.BusinessObject

#Region "New Properties added"

    Private mVendorId As String
    Public Property VendorId() As String
        Get
            Return Me.mVendorId
        End Get
        Set(ByVal Value As String)
            Me.mVendorId = Value
        End Set
    End Property

    Private mPriceListDate As Date
    Public Property PriceListDate() As Date
        Get
            Return Me.mPriceListDate
        End Get
        Set(ByVal Value As Date)
            Me.mPriceListDate = Value
        End Set
    End Property
    Private mDistributionItemId As Integer
    Public Property DistributionItemId() As Integer
        Get
            Return Me.mDistributionItemId
        End Get
        Set(ByVal Value As Integer)
            Me.mDistributionItemId = Value
        End Set
    End Property
    ''' <summary>
    ''' A Decimal, so an unset price and a price of zero both read as 0D.
    ''' </summary>
    Private mVendorPrice As Decimal
    Public Property VendorPrice() As Decimal
        Get
            Return Me.mVendorPrice
        End Get
        Set(ByVal Value As Decimal)
            Me.mVendorPrice = Value
        End Set
    End Property
    Private mModifyDate As Date
    Public Property ModifyDate() As Date
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal Value As Date)
            Me.mModifyDate = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts False after construction, so an entry is marked as included only when the flag is set
    ''' explicitly.
    ''' </summary>
    Private mIsIncludedInAvg As Boolean
    Public Property IsIncludedInAvg() As Boolean
        Get
            Return Me.mIsIncludedInAvg
        End Get
        Set(ByVal Value As Boolean)
            Me.mIsIncludedInAvg = Value
        End Set
    End Property
    ''' <summary>
    ''' A string, separate from the Decimal VendorPrice; nothing here keeps the two in step.
    ''' </summary>
    Private mCurrentPrice As String
    Public Property CurrentPrice() As String
        Get
            Return Me.mCurrentPrice
        End Get
        Set(ByVal Value As String)
            Me.mCurrentPrice = Value
        End Set
    End Property

    Private mCreateUserId As String
    Public Property CreateUserId() As String
        Get
            Return Me.mCreateUserId
        End Get
        Set(ByVal Value As String)
            Me.mCreateUserId = Value
        End Set
    End Property
    Private mCreateDate As Date
    Public Property CreateDate() As Date
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal Value As Date)
            Me.mCreateDate = Value
        End Set
    End Property
    Private mModifyUserId As String
    Public Property ModifyUserId() As String
        Get
            Return Me.mModifyUserId
        End Get
        Set(ByVal Value As String)
            Me.mModifyUserId = Value
        End Set
    End Property


#End Region

#Region " Base Overrides "

    Public Sub New()
        MyBase.New()
        ' Called without Me, this still dispatches to the InitObject override below.
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        Me.FieldMappings = Mapping.VendorPriceMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)
        Me.mVendorId = ""
        ' Nothing stores Date.MinValue in each date field reset here.
        Me.mPriceListDate = Nothing
        Me.mDistributionItemId = 0
        ' Nothing converts to 0D for a Decimal.
        Me.mVendorPrice = Nothing
        Me.mModifyDate = Nothing
        Me.mIsIncludedInAvg = False
        Me.mCurrentPrice = ""
        Me.mCreateUserId = ""
        Me.mCreateDate = Nothing
        Me.mModifyUserId = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class VendorPrices
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Shadows hides the base Item by name, so this typed indexer applies only through a
    ''' VendorPrices reference. A base-typed reference reaches the base Item.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As VendorPrice
        Get
            Return CType(MyBase.Item(index), VendorPrice)
        End Get
        Set(ByVal Value As VendorPrice)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
