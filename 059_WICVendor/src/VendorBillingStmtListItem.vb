' Holds one line of a store billing statement as a flat record: the store's identity, address and
' phone, a voucher batch with its counts and amounts, an opening date, and rejection details. It
' inherits BusinessObject. The constructor calls InitObject, which first assigns the field
' mappings, then loads the base FieldValues from them, and then resets every backing field to its
' default. Every property is a plain get and set with no conversion or checks, and Verify accepts
' any state, so callers must supply consistent values themselves.
Imports DRALENIA.BPDS.Base

''' <summary>
''' One line of a store billing statement. After construction every string is "", Int32 and
''' Decimal fields are 0, and DateOpened is Date.MinValue.
''' </summary>
Public Class VendorBillingStmtListItem

#Region " interface "

    Inherits DRALENIA.BPDS.BusinessObject

    Public Sub New()

        ' Mappings and defaults are set here, so a new item never returns Nothing from its
        ' string properties.
        InitObject()

    End Sub

    ''' <summary>
    ''' These backing fields are separate from the base FieldValues. Nothing shown here copies
    ''' property values into FieldValues or reads them back, so setting a property changes only its
    ''' own field.
    ''' </summary>
    Private mVendorId As String
    Private mTradeName As String
    Private mPhysicalAddress1 As String
    Private mPhysicalAddress2 As String
    Private mPhysicalCity As String
    Private mPhysicalStateCd As String
    Private mPhysicalZipCode As String
    Private mTelephone As String
    Private mSerialNo As String
    Private mVoucherBatchId As Int32
    Private mNumberVouchers As Int32
    Private mRejectVoucher As String
    Private mPresentmentAmt As Decimal
    Private mPaidAmt As Decimal
    Private mDateOpened As Date
    Private mRejectionCode As String
    Private mTotalPresentmentAmt As Decimal
    Private mTotalPaidAmt As Decimal
    Private mRejectionReason As String

    ''' <summary>
    ''' Every setter stores its value exactly as given. The "" default for a string lasts only until
    ''' a caller assigns Nothing, after which the getter returns Nothing.
    ''' </summary>
    Public Property VendorId() As String
        Get
            Return Me.mVendorId
        End Get
        Set(ByVal Value As String)
            Me.mVendorId = Value
        End Set
    End Property

    Public Property TradeName() As String
        Get
            Return Me.mTradeName
        End Get
        Set(ByVal Value As String)
            Me.mTradeName = Value
        End Set
    End Property

    Public Property PhysicalAddress1() As String
        Get
            Return Me.mPhysicalAddress1
        End Get
        Set(ByVal Value As String)
            Me.mPhysicalAddress1 = Value
        End Set
    End Property

    Public Property PhysicalAddress2() As String
        Get
            Return Me.mPhysicalAddress2
        End Get
        Set(ByVal Value As String)
            Me.mPhysicalAddress2 = Value
        End Set
    End Property

    Public Property PhysicalCity() As String
        Get
            Return Me.mPhysicalCity
        End Get
        Set(ByVal Value As String)
            Me.mPhysicalCity = Value
        End Set
    End Property

    Public Property PhysicalStateCd() As String
        Get
            Return Me.mPhysicalStateCd
        End Get
        Set(ByVal Value As String)
            Me.mPhysicalStateCd = Value
        End Set
    End Property

    Public Property PhysicalZipCode() As String
        Get
            Return Me.mPhysicalZipCode
        End Get
        Set(ByVal Value As String)
            Me.mPhysicalZipCode = Value
        End Set
    End Property

    Public Property Telephone() As String
        Get
            Return Me.mTelephone
        End Get
        Set(ByVal Value As String)
            Me.mTelephone = Value
        End Set
    End Property

    Public Property SerialNo() As String
        Get
            Return Me.mSerialNo
        End Get
        Set(ByVal Value As String)
            Me.mSerialNo = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts at 0 from InitObject. No range is enforced, so 0 and negative numbers are stored like
    ''' any other value.
    ''' </summary>
    Public Property VoucherBatchId() As Int32
        Get
            Return Me.mVoucherBatchId
        End Get
        Set(ByVal Value As Int32)
            Me.mVoucherBatchId = Value
        End Set
    End Property

    ''' <summary>
    ''' Not checked against the voucher lines. A count of 3 is kept even if a different number of
    ''' lines exists.
    ''' </summary>
    Public Property NumberVouchers() As Int32
        Get
            Return Me.mNumberVouchers
        End Get
        Set(ByVal Value As Int32)
            Me.mNumberVouchers = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the numeric fields, this one is a String, so any text, including "", is stored
    ''' without conversion.
    ''' </summary>
    Public Property RejectVoucher() As String
        Get
            Return Me.mRejectVoucher
        End Get
        Set(ByVal Value As String)
            Me.mRejectVoucher = Value
        End Set
    End Property

    ''' <summary>
    ''' This is independent of TotalPresentmentAmt. No code here adds line amounts into the total,
    ''' so both must be set separately.
    ''' </summary>
    Public Property PresentmentAmt() As Decimal
        Get
            Return Me.mPresentmentAmt
        End Get
        Set(ByVal Value As Decimal)
            Me.mPresentmentAmt = Value
        End Set
    End Property

    ''' <summary>
    ''' No rule ties this to PresentmentAmt. A presentment of 25.00 with a paid amount of 30.00 is
    ''' stored as is.
    ''' </summary>
    Public Property PaidAmt() As Decimal
        Get
            Return Me.mPaidAmt
        End Get
        Set(ByVal Value As Decimal)
            Me.mPaidAmt = Value
        End Set
    End Property

    Public Property DateOpened() As Date
        Get
            Return Me.mDateOpened
        End Get
        Set(ByVal Value As Date)
            Me.mDateOpened = Value
        End Set
    End Property

    ''' <summary>
    ''' RejectionCode and RejectionReason are set independently. Setting one never fills in or
    ''' clears the other.
    ''' </summary>
    Public Property RejectionCode() As String
        Get
            Return Me.mRejectionCode
        End Get
        Set(ByVal Value As String)
            Me.mRejectionCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 0 in InitObject. It is a plain stored value, never computed from PresentmentAmt.
    ''' </summary>
    Public Property TotalPresentmentAmt() As Decimal
        Get
            Return Me.mTotalPresentmentAmt
        End Get
        Set(ByVal Value As Decimal)
            Me.mTotalPresentmentAmt = Value
        End Set
    End Property

    ''' <summary>
    ''' Like TotalPresentmentAmt, this is stored as given and never derived from PaidAmt.
    ''' </summary>
    Public Property TotalPaidAmt() As Decimal
        Get
            Return Me.mTotalPaidAmt
        End Get
        Set(ByVal Value As Decimal)
            Me.mTotalPaidAmt = Value
        End Set
    End Property

    Public Property RejectionReason() As String
        Get
            Return Me.mRejectionReason
        End Get
        Set(ByVal Value As String)
            Me.mRejectionReason = Value
        End Set
    End Property

#End Region

#Region " private methods "

    ''' <summary>
    ''' Because this resets every backing field, calling it again on an existing item discards all
    ''' values that were set earlier.
    ''' </summary>
    Protected Overrides Sub InitObject()

        ' The mappings must be assigned before FieldValues.Load, which reads them.
        MyBase.FieldMappings = Mapping.VendorBillingStmtListItemMapping.GetMappings()
        MyBase.FieldValues.Load(MyBase.FieldMappings)

        ' The defaults are applied after the mappings are loaded, so the load step cannot
        ' overwrite them.
        Me.mVendorId = ""
        Me.mTradeName = ""
        Me.mPhysicalAddress1 = ""
        Me.mPhysicalAddress2 = ""
        Me.mPhysicalCity = ""
        Me.mPhysicalStateCd = ""
        Me.mPhysicalZipCode = ""
        Me.mTelephone = ""
        Me.mSerialNo = ""
        Me.mVoucherBatchId = 0
        Me.mNumberVouchers = 0
        Me.mRejectVoucher = ""
        ' Nothing assigned to a Decimal is 0, so a missing amount reads as zero, not as blank.
        Me.mPresentmentAmt = Nothing
        Me.mPaidAmt = Nothing
        ' Nothing assigned to a Date is Date.MinValue; check for that value to tell an unset
        ' date from a real one.
        Me.mDateOpened = Nothing
        Me.mRejectionCode = ""
        Me.mTotalPresentmentAmt = Nothing
        Me.mTotalPaidAmt = Nothing
        Me.mRejectionReason = ""

    End Sub

    ''' <summary>
    ''' Performs no checks, so any combination of values is accepted.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
