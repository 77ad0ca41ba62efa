' Holds one voucher batch: its id, stamp number and vendor, a status code, the dates it was
' opened, closed and posted, the voucher count, the presentment and paid totals, the payment
' check's amount, date and number, and who created it and last changed it. The constructor calls
' InitObject, which binds the object to VoucherBatchMapping through FieldValues.Load and then
' resets all seventeen fields. VoucherBatchVoucher, VoucherDetailItem, VoucherReconciliation and
' VoucherBatchViewItem each carry an Integer VoucherBatchID of the same name and type as this one.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class VoucherBatch
    Inherits BusinessObject

#Region " Table Control Fields "
    Private mVoucherBatchID As Integer
    Private mStampNumber As String
    Private mVendorID As String
    ''' <summary>
    ''' The status is a free string; no set of allowed values is checked in this class.
    ''' </summary>
    Private mStatusCd As String
    ''' <summary>
    ''' Dates reset to Nothing hold DateTime.MinValue (1 January 0001) rather than a null, so an
    ''' unset date is found by comparing it with Date.MinValue.
    ''' </summary>
    Private mDateOpened As DateTime
    Private mDateClosed As DateTime
    Private mDatePosted As DateTime
    ''' <summary>
    ''' A stored count; nothing here derives it from VoucherBatchVoucher rows or checks it against
    ''' them.
    ''' </summary>
    Private mNumberVouchers As Integer
    ''' <summary>
    ''' Decimal amounts; because Verify is empty, no sum or equality among the presentment total,
    ''' the paid total and the check amount is checked here.
    ''' </summary>
    Private mTotalPresentmentAmt As Decimal
    Private mTotalPaidAmt As Decimal
    Private mCheckAmt As Decimal
    Private mCheckDate As DateTime
    Private mCheckNumber As String
    ''' <summary>
    ''' Audit fields are plain values set by callers; nothing here stamps the user or the time
    ''' automatically.
    ''' </summary>
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
#End Region    'End Region  - Table Control Fields 

#Region " Table Control Properties "

    Public Property VoucherBatchID() As Integer
        Get
            Return mVoucherBatchID
        End Get
        Set
            mVoucherBatchID = Value
        End Set
    End Property

    Public Property StampNumber() As String
        Get
            Return mStampNumber
        End Get
        Set
            mStampNumber = Value
        End Set
    End Property

    Public Property VendorID() As String
        Get
            Return mVendorID
        End Get
        Set
            mVendorID = Value
        End Set
    End Property

    Public Property StatusCd() As String
        Get
            Return mStatusCd
        End Get
        Set
            mStatusCd = Value
        End Set
    End Property

    Public Property DateOpened() As Date
        Get
            Return mDateOpened
        End Get
        Set
            mDateOpened = Value
        End Set
    End Property

    Public Property DateClosed() As Date
        Get
            Return mDateClosed
        End Get
        Set
            mDateClosed = Value
        End Set
    End Property

    Public Property DatePosted() As Date
        Get
            Return mDatePosted
        End Get
        Set
            mDatePosted = Value
        End Set
    End Property

    Public Property NumberVouchers() As Integer
        Get
            Return mNumberVouchers
        End Get
        Set
            mNumberVouchers = Value
        End Set
    End Property

    Public Property TotalPresentmentAmt() As Decimal
        Get
            Return mTotalPresentmentAmt
        End Get
        Set
            mTotalPresentmentAmt = Value
        End Set
    End Property

    Public Property TotalPaidAmt() As Decimal
        Get
            Return mTotalPaidAmt
        End Get
        Set
            mTotalPaidAmt = Value
        End Set
    End Property

    Public Property CheckAmt() As Decimal
        Get
            Return mCheckAmt
        End Get
        Set
            mCheckAmt = Value
        End Set
    End Property

    Public Property CheckDate() As Date
        Get
            Return mCheckDate
        End Get
        Set
            mCheckDate = Value
        End Set
    End Property

    Public Property CheckNumber() As String
        Get
            Return mCheckNumber
        End Get
        Set
            mCheckNumber = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set
            mModifyDate = Value
        End Set
    End Property

#End Region    'End Region  - Table Control Properties 

#Region " Object Lifetime "

    Public Sub New()
        ' Called here so that a new instance has its mappings loaded and its fields at their
        ' defaults before any property is set.
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        FieldMappings = VoucherBatchMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mVoucherBatchID = 0
        mStampNumber = ""
        mVendorID = ""
        mStatusCd = ""
        ' Assigning Nothing to a DateTime gives Date.MinValue; for example, DateOpened.Year reads
        ' 1 after construction.
        mDateOpened = Nothing
        mDateClosed = Nothing
        mDatePosted = Nothing
        mNumberVouchers = 0
        mTotalPresentmentAmt = 0
        mTotalPaidAmt = 0
        mCheckAmt = 0
        mCheckDate = Nothing
        mCheckNumber = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

#End Region

#Region " Property Verifications "
    ''' <summary>
    ''' Empty, so any combination of values passes verification.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region
End Class
