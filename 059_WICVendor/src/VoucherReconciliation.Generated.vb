' Holds one voucher reconciliation: its id, the batch id, a program code, the delivery system
' type, the serial number, the presentment and paid amounts, the reconciled and redeemed dates,
' two string flags for reject reasons and voucher rejection, and who created it and last changed
' it. The constructor calls InitObject, which binds the object to VoucherReconciliationMapping
' through FieldValues.Load and resets all fifteen fields. VoucherReconciliationItem and
' VoucherReconciliationRejection carry the same Integer VoucherReconciliationID, and
' VoucherReconciliations gives a typed list.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class VoucherReconciliation
    Inherits BusinessObject

#Region " Table Control Fields "
    Private mVoucherReconciliationID As Integer
    ''' <summary>
    ''' Same name and Integer type as VoucherBatch.VoucherBatchID.
    ''' </summary>
    Private mVoucherBatchID As Integer
    ''' <summary>
    ''' The program code and the delivery system type are free strings, with no set of values
    ''' checked here.
    ''' </summary>
    Private mProgramCode As String
    Private mDeliverySystemType As String
    Private mSerialNo As String
    ''' <summary>
    ''' Decimal amounts; nothing here compares PaidAmt with PresentmentAmt.
    ''' </summary>
    Private mPresentmentAmt As Decimal
    ''' <summary>
    ''' Reset to Nothing, so until it is set each date reads as Date.MinValue (1 January 0001)
    ''' rather than a null.
    ''' </summary>
    Private mReconciledDate As DateTime
    Private mRedeemedDate As DateTime
    Private mPaidAmt As Decimal
    ''' <summary>
    ''' A string, not a Boolean; no allowed values are checked here, so callers compare the text as
    ''' it is stored.
    ''' </summary>
    Private mHasRejectReasons As String
    ''' <summary>
    ''' Audit fields are plain values; nothing here fills in the user or the time automatically.
    ''' </summary>
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    ''' <summary>
    ''' Also a string flag, reset to empty; its text is taken as given.
    ''' </summary>
    Private mRejectVoucher As String
#End Region    'End Region  - Table Control Fields 

#Region " Table Control Properties "

    Public Property VoucherReconciliationID() As Integer
        Get
            Return mVoucherReconciliationID
        End Get
        Set
            mVoucherReconciliationID = Value
        End Set
    End Property

    Public Property VoucherBatchID() As Integer
        Get
            Return mVoucherBatchID
        End Get
        Set
            mVoucherBatchID = Value
        End Set
    End Property

    Public Property ProgramCode() As String
        Get
            Return mProgramCode
        End Get
        Set
            mProgramCode = Value
        End Set
    End Property

    Public Property DeliverySystemType() As String
        Get
            Return mDeliverySystemType
        End Get
        Set
            mDeliverySystemType = Value
        End Set
    End Property

    Public Property SerialNo() As String
        Get
            Return mSerialNo
        End Get
        Set
            mSerialNo = Value
        End Set
    End Property

    Public Property PresentmentAmt() As Decimal
        Get
            Return mPresentmentAmt
        End Get
        Set
            mPresentmentAmt = Value
        End Set
    End Property

    Public Property ReconciledDate() As Date
        Get
            Return mReconciledDate
        End Get
        Set
            mReconciledDate = Value
        End Set
    End Property

    Public Property RedeemedDate() As Date
        Get
            Return mRedeemedDate
        End Get
        Set
            mRedeemedDate = Value
        End Set
    End Property

    Public Property PaidAmt() As Decimal
        Get
            Return mPaidAmt
        End Get
        Set
            mPaidAmt = Value
        End Set
    End Property

    Public Property HasRejectReasons() As String
        Get
            Return mHasRejectReasons
        End Get
        Set
            mHasRejectReasons = Value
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

    Public Property RejectVoucher() As String
        Get
            Return mRejectVoucher
        End Get
        Set
            mRejectVoucher = Value
        End Set
    End Property

#End Region    'End Region  - Table Control Properties 

#Region " Object Lifetime "

    Public Sub New()
        ' Calls InitObject so that the mappings are loaded and the fields reset before first use.
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        FieldMappings = VoucherReconciliationMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mVoucherReconciliationID = 0
        mVoucherBatchID = 0
        mProgramCode = ""
        mDeliverySystemType = ""
        mSerialNo = ""
        mPresentmentAmt = 0
        mReconciledDate = Nothing
        mRedeemedDate = Nothing
        mPaidAmt = 0
        mHasRejectReasons = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mRejectVoucher = ""
    End Sub

#End Region

#Region " Property Verifications "
    ''' <summary>
    ''' Empty, so any state passes.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region
End Class
