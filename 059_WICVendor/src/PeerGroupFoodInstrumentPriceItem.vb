' Holds the average and maximum price for one food instrument type within a peer group, with an
' effective price date and audit values, as a serializable business object.
' PeerGroupFoodInstrumentPriceItems is its typed collection. InitObject loads the field mappings
' into FieldValues before clearing the fields, using Nothing for the numeric and date fields so
' they take their type defaults.
Imports DRALENIA
Imports WIC.Vendor.Mapping

<Serializable()> _
Public Class PeerGroupFoodInstrumentPriceItem
    Inherits BPDS.BusinessObject

    ''' <summary>
    ''' The type code is text, while PeerGroupCode is an Integer, the same type PeerGroup uses for
    ''' its code.
    ''' </summary>
    Private mFoodInstrumentTypeCode As String
    Private mPeerGroupCode As Integer
    ''' <summary>
    ''' Both prices are Decimal, so binary floating-point rounding does not enter the stored
    ''' amounts.
    ''' </summary>
    Private mAveragePrice As Decimal
    Private mMaxPrice As Decimal
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    ''' <summary>
    ''' Date and DateTime are the same type in VB. This field starts at DateTime.MinValue until a
    ''' caller sets it.
    ''' </summary>
    Private mEffectivePriceDate As Date

    Public Property FoodInstrumentTypeCode() As String
        Get
            Return mFoodInstrumentTypeCode
        End Get
        Set(ByVal Value As String)
            mFoodInstrumentTypeCode = Value
        End Set
    End Property

    Public Property PeerGroupCode() As Integer
        Get
            Return mPeerGroupCode
        End Get
        Set(ByVal Value As Integer)
            mPeerGroupCode = Value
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

    Public Property MaxPrice() As Decimal
        Get
            Return mMaxPrice
        End Get
        Set(ByVal Value As Decimal)
            mMaxPrice = Value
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

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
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

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

    Public Property EffectivePriceDate() As Date
        Get
            Return mEffectivePriceDate
        End Get
        Set(ByVal Value As Date)
            mEffectivePriceDate = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Order matters here: FieldMappings must hold this class's mappings before FieldValues.Load
    ''' reads them.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = PeerGroupFoodInstrumentPriceItemMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mFoodInstrumentTypeCode = ""
        ' Assigning Nothing to a value type gives its default. The code and both prices therefore
        ' become 0, and every date becomes DateTime.MinValue.
        mPeerGroupCode = Nothing
        mAveragePrice = Nothing
        mMaxPrice = Nothing
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mEffectivePriceDate = Nothing
    End Sub

    ''' <summary>
    ''' Empty override, so no field combination is rejected.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class

' -----------------------------------------------------
' Class: PeerGroupFoodInstrumentPriceItems
' Description: Collection class
'
' -----------------------------------------------------
<Serializable()> _
Public Class PeerGroupFoodInstrumentPriceItems
    Inherits BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Returns elements cast to PeerGroupFoodInstrumentPriceItem. An element of another type makes
    ''' DirectCast throw InvalidCastException, and Shadows applies this indexer only through a
    ''' PeerGroupFoodInstrumentPriceItems reference.
    ''' </summary>
    Public Default Shadows Property Item(ByVal index As Integer) As PeerGroupFoodInstrumentPriceItem
        Get
            Return DirectCast(MyBase.Item(index), PeerGroupFoodInstrumentPriceItem)
        End Get
        Set(ByVal Value As PeerGroupFoodInstrumentPriceItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
