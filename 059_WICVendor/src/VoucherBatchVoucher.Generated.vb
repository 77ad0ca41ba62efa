' Holds one voucher within a batch: a voucher reconciliation id, the batch id, the serial number,
' a state WIC id, the participant, and the presentment and paid amounts. The constructor calls
' InitObject, which binds the object to VoucherBatchVoucherMapping through FieldValues.Load and
' then resets all seven fields to 0 or an empty string. VoucherBatchVouchers gives a typed list of
' these vouchers.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class VoucherBatchVoucher
    Inherits BusinessObject

#Region " Table Control Fields "
    ''' <summary>
    ''' Same name and Integer type as VoucherReconciliation.VoucherReconciliationID.
    ''' </summary>
    Private mVoucherReconciliationId As Integer
    Private mVoucherBatchID As Integer
    Private mSerialNo As String
    ''' <summary>
    ''' Kept as a string, so any leading zeros or letters in the id survive unchanged.
    ''' </summary>
    Private mStateWicID As String
    Private mParticipant As String
    ''' <summary>
    ''' Decimal amounts; nothing here compares the paid amount with the presentment amount.
    ''' </summary>
    Private mPresentmentAmt As Decimal
    Private mPaidAmt As Decimal
#End Region    'End Region  - Table Control Fields 

#Region " Table Control Properties "

    Public Property VoucherReconciliationId() As Integer
        Get
            Return mVoucherReconciliationId
        End Get
        Set
            mVoucherReconciliationId = Value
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

    Public Property SerialNo() As String
        Get
            Return mSerialNo
        End Get
        Set
            mSerialNo = Value
        End Set
    End Property

    Public Property StateWicID() As String
        Get
            Return mStateWicID
        End Get
        Set
            mStateWicID = Value
        End Set
    End Property

    Public Property Participant() As String
        Get
            Return mParticipant
        End Get
        Set
            mParticipant = Value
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

    Public Property PaidAmt() As Decimal
        Get
            Return mPaidAmt
        End Get
        Set
            mPaidAmt = Value
        End Set
    End Property

#End Region    'End Region  - Table Control Properties 

#Region " Object Lifetime "

    Public Sub New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        FieldMappings = VoucherBatchVoucherMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mVoucherReconciliationId = 0
        mVoucherBatchID = 0
        mSerialNo = ""
        mStateWicID = ""
        mParticipant = ""
        mPresentmentAmt = 0
        mPaidAmt = 0
    End Sub

#End Region

#Region " Property Verifications "
    ''' <summary>
    ''' Empty, so any values pass.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region
End Class
