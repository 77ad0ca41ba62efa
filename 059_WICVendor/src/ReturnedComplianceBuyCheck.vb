' Describes one returned check from a compliance buy. It holds IDs for the buy, the food
' instrument and the sequence, along with program and delivery codes, a serial number and a
' status. It also carries used and bank dates, four separate amounts, outside-source details, a
' food disposition, an investigator and audit stamps. Beyond these, it holds its own
' ReturnedCompCheckViolations list, an EditOperation flag and a stored string of original
' violation pairs. The constructor body is empty. InitObject loads the column mappings into the
' inherited FieldMappings and FieldValues and resets the scalar fields, but leaves the violation
' list and the flag alone. ReturnedComplianceBuyChecks is the list type held by
' ReturnedComplianceBuy.
Imports DRALENIA.BPDS.Base


''' <summary>
''' Business Object class for ReturnedComplianceBuyCheck
''' </summary>
Public Class ReturnedComplianceBuyCheck
    Inherits DRALENIA.BPDS.BusinessObject


#Region " Variable Declaration "
    ''' <summary>
    ''' ReturnedId and ReturnedComplianceBuyId are distinct integers, and this class sets neither of
    ''' them from the parent buy.
    ''' </summary>
    Private mReturnedId As Integer
    Private mReturnedComplianceBuyId As Integer
    Private mFoodInstrumentId As Integer
    ''' <summary>
    ''' Held as an Integer despite the Code suffix; InitObject sets it to 0.
    ''' </summary>
    Private mSequenceCode As Integer
    Private mVendorId As String
    Private mProgramCode As String
    Private mDeliverySystemType As String
    ''' <summary>
    ''' The serial number is text, so leading zeros are kept exactly as entered.
    ''' </summary>
    Private mSerialNo As String
    Private mReturnedStatusCode As String
    ''' <summary>
    ''' The used and bank dates default to the minimum Date value, not Nothing, because Date is a
    ''' value type.
    ''' </summary>
    Private mUsedDate As Date
    Private mBankDate As Date
    ''' <summary>
    ''' The redeemed, shelf, purchase and scanner amounts are independent Decimals. None is derived
    ''' from another here, and each starts at 0.
    ''' </summary>
    Private mRedeemedAmount As Decimal
    Private mShelfAmount As Decimal
    Private mPurchaseAmount As Decimal
    Private mScannerAmount As Decimal
    Private mActionDate As Date
    Private mUpdateRecordCode As String
    ''' <summary>
    ''' A String, not a Boolean. InitObject sets it to empty text, so callers comparing it must
    ''' handle the empty case.
    ''' </summary>
    Private mFromOutsideOfSystem As String
    Private mOutsideEntity As String
    ''' <summary>
    ''' Integer code with no range check; InitObject sets it to 0.
    ''' </summary>
    Private mFoodDisposition As Integer
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    ''' <summary>
    ''' Not created by InitObject, so it is Nothing until assigned; code that adds violations must
    ''' set it first.
    ''' </summary>
    Private mReturnedCompCheckViolations As ReturnedCompCheckViolations
    ''' <summary>
    ''' Reset to 0 by InitObject; nothing here requires a nonzero value.
    ''' </summary>
    Private mInvestigatorId As Integer
    Private mEditOperation As Boolean  'To handle the removing violation while save is working in item with type=2
    ''' <summary>
    ''' Stored as a single string. This class neither builds nor parses it, and InitObject resets it
    ''' to String.Empty.
    ''' </summary>
    Private mOriginalViolationTypeCodeActivityPairs As String
#End Region

#Region " Properties "
    Public Property ReturnedId() As Integer
        Get
            Return mReturnedId
        End Get
        Set(ByVal Value As Integer)
            mReturnedId = Value
        End Set
    End Property

    Public Property ReturnedComplianceBuyId() As Integer
        Get
            Return mReturnedComplianceBuyId
        End Get
        Set(ByVal Value As Integer)
            mReturnedComplianceBuyId = Value
        End Set
    End Property

    Public Property FoodInstrumentId() As Integer
        Get
            Return mFoodInstrumentId
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentId = Value
        End Set
    End Property

    Public Property SequenceCode() As Integer
        Get
            Return mSequenceCode
        End Get
        Set(ByVal Value As Integer)
            mSequenceCode = Value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Public Property ProgramCode() As String
        Get
            Return mProgramCode
        End Get
        Set(ByVal Value As String)
            mProgramCode = Value
        End Set
    End Property

    Public Property DeliverySystemType() As String
        Get
            Return mDeliverySystemType
        End Get
        Set(ByVal Value As String)
            mDeliverySystemType = Value
        End Set
    End Property

    Public Property SerialNo() As String
        Get
            Return mSerialNo
        End Get
        Set(ByVal Value As String)
            mSerialNo = Value
        End Set
    End Property

    Public Property ReturnedStatusCode() As String
        Get
            Return mReturnedStatusCode
        End Get
        Set(ByVal Value As String)
            mReturnedStatusCode = Value
        End Set
    End Property

    Public Property UsedDate() As Date
        Get
            Return mUsedDate
        End Get
        Set(ByVal Value As Date)
            mUsedDate = Value
        End Set
    End Property

    Public Property BankDate() As Date
        Get
            Return mBankDate
        End Get
        Set(ByVal Value As Date)
            mBankDate = Value
        End Set
    End Property

    Public Property RedeemedAmount() As Decimal
        Get
            Return mRedeemedAmount
        End Get
        Set(ByVal Value As Decimal)
            mRedeemedAmount = Value
        End Set
    End Property

    Public Property ShelfAmount() As Decimal
        Get
            Return mShelfAmount
        End Get
        Set(ByVal Value As Decimal)
            mShelfAmount = Value
        End Set
    End Property

    Public Property PurchaseAmount() As Decimal
        Get
            Return mPurchaseAmount
        End Get
        Set(ByVal Value As Decimal)
            mPurchaseAmount = Value
        End Set
    End Property

    Public Property ScannerAmount() As Decimal
        Get
            Return mScannerAmount
        End Get
        Set(ByVal Value As Decimal)
            mScannerAmount = Value
        End Set
    End Property

    Public Property ActionDate() As Date
        Get
            Return mActionDate
        End Get
        Set(ByVal Value As Date)
            mActionDate = Value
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

    Public Property FromOutsideOfSystem() As String
        Get
            Return mFromOutsideOfSystem
        End Get
        Set(ByVal Value As String)
            mFromOutsideOfSystem = Value
        End Set
    End Property

    Public Property OutsideEntity() As String
        Get
            Return mOutsideEntity
        End Get
        Set(ByVal Value As String)
            mOutsideEntity = Value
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

    ''' <summary>
    ''' Returns the list reference itself; if nothing has been assigned yet, this is Nothing.
    ''' </summary>
    Public Property ReturnedCompCheckViolations() As ReturnedCompCheckViolations
        Get
            Return mReturnedCompCheckViolations
        End Get
        Set(ByVal Value As ReturnedCompCheckViolations)
            mReturnedCompCheckViolations = Value
        End Set
    End Property

    Public Property InvestigatorId() As Integer
        Get
            Return mInvestigatorId
        End Get
        Set(ByVal Value As Integer)
            mInvestigatorId = Value
        End Set
    End Property

    ''' <summary>
    ''' InitObject does not reset this flag, so a reused instance keeps its last value; a new
    ''' instance starts False.
    ''' </summary>
    Public Property EditOperation() As Boolean  'To handle the removing violation while save is working in item with type=2
        Get
            Return mEditOperation
        End Get
        Set(ByVal Value As Boolean)
            mEditOperation = Value
        End Set
    End Property

    Public Property FoodDisposition() As Integer
        Get
            Return mFoodDisposition
        End Get
        Set(ByVal Value As Integer)
            mFoodDisposition = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns exactly what was set; the pairs are not normalized.
    ''' </summary>
    Public Property OriginalViolationTypeCodeActivityPairs() As String
        Get
            Return mOriginalViolationTypeCodeActivityPairs
        End Get
        Set(ByVal Value As String)
            mOriginalViolationTypeCodeActivityPairs = Value
        End Set
    End Property

#End Region

#Region " Initialization "
    ''' <summary>
    ''' Empty body: until InitObject is called, the strings here are Nothing rather than empty.
    ''' </summary>
    Sub New()

    End Sub

    Protected Overrides Sub InitObject()
        ' FieldValues.Load consumes these mappings, so they are assigned first.
        FieldMappings = Mapping.ReturnedComplianceBuyCheckMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        ' Nothing sets each value-type field to its default: 0 for the integers and amounts, and
        ' the minimum Date value for the dates.
        mReturnedId = Nothing
        mReturnedComplianceBuyId = Nothing
        mFoodInstrumentId = Nothing
        mSequenceCode = Nothing
        ' Strings start as empty text so they can be read without null checks.
        mVendorId = ""
        mProgramCode = ""
        mDeliverySystemType = ""
        mSerialNo = ""
        mReturnedStatusCode = ""
        mUsedDate = Nothing
        mBankDate = Nothing
        mRedeemedAmount = Nothing
        mShelfAmount = Nothing
        mPurchaseAmount = Nothing
        mScannerAmount = Nothing
        mActionDate = Nothing
        mUpdateRecordCode = ""
        mFromOutsideOfSystem = ""
        mOutsideEntity = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        ' InvestigatorId and FoodDisposition are reset after the audit fields. These assignments
        ' are independent, so their order has no effect.
        mInvestigatorId = Nothing
        mFoodDisposition = Nothing
        mOriginalViolationTypeCodeActivityPairs = String.Empty
    End Sub

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' No checks are done, so amounts may be zero or negative and dates may be left at their
    ''' default.
    ''' </summary>
    Public Overloads Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class ReturnedComplianceBuyChecks
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As ReturnedComplianceBuyCheck
        Get
            ' Throws InvalidCastException if the element at this index is not a
            ' ReturnedComplianceBuyCheck.
            Return DirectCast(MyBase.Item(index), WIC.Vendor.ReturnedComplianceBuyCheck)
        End Get
        Set(ByVal Value As ReturnedComplianceBuyCheck)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
