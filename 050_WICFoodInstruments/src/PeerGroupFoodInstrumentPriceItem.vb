' Holds one peer group's average and maximum price for a food-instrument type, along with audit
' fields and an effective price date. PeerGroupFoodInstrumentPriceItem keeps each value in a
' private field behind a plain property. Its InitObject override binds the object to
' PeerGroupFoodInstrumentPriceItemMapping before resetting every field.
' PeerGroupFoodInstrumentPriceItems wraps the base collection so that indexing returns this item
' type without a cast at each call site.
Imports  DRALENIA.BPDS.Base 
''' <summary>
''' Each of the nine properties matches, by name, the first argument of one entry in
''' PeerGroupFoodInstrumentPriceItemMapping.
''' </summary>
Public Class PeerGroupFoodInstrumentPriceItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private "
    Private mFoodInstrumentTypeCode As String
    Private mPeerGroupCode As Integer
    Private mAveragePrice As Decimal
    Private mMaxPrice As Decimal
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mEffectivePriceDate As DateTime
#End Region

#Region " Public Properties " 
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
    Public Property EffectivePriceDate() As DateTime
        Get
            Return mEffectivePriceDate
        End Get
        Set(ByVal Value As DateTime)
            mEffectivePriceDate = Value
        End Set
    End Property
#End Region

#Region " Constructor "
    Public Sub New()

        MyBase.New()

    End Sub

#End Region

#Region " Public Methods "
    Protected Overrides Sub InitObject()
        ' The mappings must be assigned before FieldValues.Load receives them, and each call
        ' fetches a freshly built mapping collection.
        FieldMappings = WIC.FoodInstruments.Mapping.PeerGroupFoodInstrumentPriceItemMapping.GetMappings
        FieldValues.Load(FieldMappings)
        ' Strings are reset to empty text rather than left Nothing, so the string properties
        ' return an empty string on a newly initialised object.
        mFoodInstrumentTypeCode = ""
        mPeerGroupCode = 0
        mAveragePrice = 0.0
        mMaxPrice = 0.0
        mCreateUserId = ""
        ' Assigning Nothing to a DateTime stores DateTime.MinValue, so an unset date reads back as
        ' that value and never as a null.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mEffectivePriceDate = Nothing

    End Sub

    ''' <summary>
    ''' This runs no checks, so any combination of property values passes verification.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
Public Class PeerGroupFoodInstrumentPriceItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection


    ''' <summary>
    ''' Shadows the base indexer to return the typed item; CType raises InvalidCastException if the
    ''' base collection holds an object of another type at that index.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As PeerGroupFoodInstrumentPriceItem
        Get
            Return CType(MyBase.Item(index), PeerGroupFoodInstrumentPriceItem)
        End Get
    End Property

End Class
