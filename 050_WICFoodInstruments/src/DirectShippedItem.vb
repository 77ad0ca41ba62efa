' Stores one directly shipped item record with participant names, benefit and payment details,
' dates and a ship-to address. Three flags (DirectShip, PrintOrder, PrintReceipt) are stored as
' Boolean but exposed as Int32. The payment properties convert for display: PaidAmount formats
' numeric text as currency, and PaidDateDisplay renders or parses PaidDate as text. Option Strict
' On makes every such conversion explicit. InitObject loads mappings from
' Mapping.DirectShippedItemMapping into FieldValues and sets all fields to defaults, with
' DirectShip starting True.
Option Explicit On
Option Strict On 

Imports DRALENIA.BPDS


Public Class DirectShippedItem
    Inherits BusinessObject

    ''' <summary>
    ''' Stored as Boolean; see DirectShip for the Int32 mapping.
    ''' </summary>
    Private mDirectShip As Boolean
    Private mFoodInstrumentID As Int32
    Private mDistributionItemID As Int32
    Private mStateWicId As String
    Private mHouseholdId As String
    Private mLastName As String
    Private mFirstName As String
    Private mMiddleInitial As String
    Private mBenefitNumber As String
    ''' <summary>
    ''' Raw text as supplied; only the getter formats it.
    ''' </summary>
    Private mPaidAmount As String
    Private mPaidDate As DateTime
    Private mPaidDateDisplay As String
    Private mIssuedDate As DateTime
    Private mQuantity As Int32
    Private mDescription As String
    Private mPFDTU As DateTime
    Private mFDTU As DateTime
    Private mLDTU As DateTime
    Private mShipTo As String
    Private mShipToAddress As String
    Private mShipToCity As String
    Private mShipToStateCD As String
    Private mShipToZIPCode As String
    Private mPrintOrder As Boolean
    Private mPrintReceipt As Boolean

    ''' <summary>
    ''' In VB CInt(True) is -1 and CInt(False) is 0, while CBool treats any nonzero value as True.
    ''' Setting 1 therefore stores True and reads back -1, so callers must test for nonzero rather
    ''' than for 1.
    ''' </summary>
    Public Property DirectShip() As Int32
        Get
            Return CInt(mDirectShip)
        End Get
        Set(ByVal Value As Int32)
            mDirectShip = CBool(Value)
        End Set
    End Property

    Public Property FoodInstrumentID() As Int32
        Get
            Return mFoodInstrumentID
        End Get
        Set(ByVal Value As Int32)
            mFoodInstrumentID = Value
        End Set
    End Property

    Public Property DistributionItemID() As Int32
        Get
            Return mDistributionItemID
        End Get
        Set(ByVal Value As Int32)
            mDistributionItemID = Value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal Value As String)
            mHouseholdId = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property

    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get
        Set(ByVal Value As String)
            mMiddleInitial = Value
        End Set
    End Property

    Public Property BenefitNumber() As String
        Get
            Return mBenefitNumber
        End Get
        Set(ByVal Value As String)
            mBenefitNumber = Value
        End Set
    End Property

    Public Property PaidAmount() As String
        Get
            ' IsNumeric guards FormatCurrency, which throws on non-numeric text; such text,
            ' including the empty string, is returned unchanged. FormatCurrency uses the current
            ' culture, so under en-US a stored "12.5" reads back as "$12.50".
            If IsNumeric(mPaidAmount) Then
                Return CStr(FormatCurrency(mPaidAmount))
            Else
                Return mPaidAmount
            End If
        End Get
        Set(ByVal Value As String)
            ' Nothing becomes the empty string, so the getter returns "" rather than Nothing.
            If Value Is Nothing Then
                mPaidAmount = ""
            Else
                mPaidAmount = Value
            End If
        End Set
    End Property

    Public Property PaidDate() As DateTime
        Get
            Return mPaidDate
        End Get
        Set(ByVal Value As DateTime)
            mPaidDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Text view of PaidDate with no storage of its own: both accessors read or write mPaidDate, so
    ''' the two properties always agree.
    ''' </summary>
    Public Property PaidDateDisplay() As String
        Get
            ' Date.MinValue is the no-date marker and renders as an empty string. Any other date
            ' renders as two-digit month, two-digit day and four-digit year, with the time
            ' dropped.
            If mPaidDate = Date.MinValue Then
                Return ""
            Else
                Return mPaidDate.ToString("MM/dd/yyyy")
            End If
        End Get
        Set(ByVal Value As String)
            ' Nothing also compares equal to "" in VB, so it clears the date too. Other text goes
            ' through CDate, which parses by the current culture and throws InvalidCastException
            ' for text that is not a date.
            If Value = "" Then
                mPaidDate = Date.MinValue
            Else
                mPaidDate = CDate(Value)
            End If
        End Set
    End Property

    Public Property IssuedDate() As DateTime
        Get
            Return mIssuedDate
        End Get
        Set(ByVal Value As DateTime)
            mIssuedDate = Value
        End Set
    End Property

    Public Property Quantity() As Int32
        Get
            Return mQuantity
        End Get
        Set(ByVal Value As Int32)
            mQuantity = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    Public Property PFDTU() As DateTime
        Get
            Return mPFDTU
        End Get
        Set(ByVal Value As DateTime)
            mPFDTU = Value
        End Set
    End Property

    Public Property FDTU() As DateTime
        Get
            Return mFDTU
        End Get
        Set(ByVal Value As DateTime)
            mFDTU = Value
        End Set
    End Property

    Public Property LDTU() As DateTime
        Get
            Return mLDTU
        End Get
        Set(ByVal Value As DateTime)
            mLDTU = Value
        End Set
    End Property

    Public Property ShipTo() As String
        Get
            Return mShipTo
        End Get
        Set(ByVal Value As String)
            mShipTo = Value
        End Set
    End Property

    Public Property ShipToAddress() As String
        Get
            Return mShipToAddress
        End Get
        Set(ByVal Value As String)
            mShipToAddress = Value
        End Set
    End Property

    Public Property ShipToCity() As String
        Get
            Return mShipToCity
        End Get
        Set(ByVal Value As String)
            mShipToCity = Value
        End Set
    End Property

    Public Property ShipToStateCD() As String
        Get
            Return mShipToStateCD
        End Get
        Set(ByVal Value As String)
            mShipToStateCD = Value
        End Set
    End Property

    Public Property ShipToZIPCode() As String
        Get
            Return mShipToZIPCode
        End Get
        Set(ByVal Value As String)
            mShipToZIPCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Same Int32-over-Boolean mapping as DirectShip: any nonzero value stores True and reads back
    ''' as -1.
    ''' </summary>
    Public Property PrintOrder() As Int32
        Get
            Return CInt(mPrintOrder)
        End Get
        Set(ByVal Value As Int32)
            mPrintOrder = CBool(Value)
        End Set
    End Property

    Public Property PrintReceipt() As Int32
        Get
            Return CInt(mPrintReceipt)
        End Get
        Set(ByVal Value As Int32)
            mPrintReceipt = CBool(Value)
        End Set
    End Property

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Mappings are assigned before FieldValues.Load uses them. The private fields are then set to
    ''' defaults, strings to empty and dates to Date.MinValue, which PaidDateDisplay shows as blank.
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.FieldMappings = Mapping.DirectShippedItemMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)
        ' New items start flagged for direct shipping, so DirectShip reads -1 until set otherwise.
        mDirectShip = True
        mFoodInstrumentID = 0
        mDistributionItemID = 0
        mStateWicId = ""
        mHouseholdId = ""
        mLastName = ""
        mFirstName = ""
        mMiddleInitial = ""
        mBenefitNumber = ""
        mPaidAmount = ""
        mPaidDate = Date.MinValue
        mPaidDateDisplay = ""
        mIssuedDate = Date.MinValue
        mQuantity = 0
        mDescription = ""
        mPFDTU = Date.MinValue
        mFDTU = Date.MinValue
        mLDTU = Date.MinValue
        mShipTo = ""
        mShipToAddress = ""
        mShipToCity = ""
        mShipToStateCD = ""
        mShipToZIPCode = ""
        ' Print flags start off, so PrintOrder and PrintReceipt read 0.
        mPrintOrder = False
        mPrintReceipt = False
    End Sub

    ''' <summary>
    ''' No checks are made, so any values pass Verify.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class
