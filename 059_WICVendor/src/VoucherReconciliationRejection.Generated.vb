' Holds one rejection recorded against a voucher reconciliation: the reconciliation id, the
' rejection date and code, and who created it and last changed it. InitObject binds the object to
' VoucherReconciliationRejectionMapping through FieldValues.Load and resets all seven fields to 0,
' empty or Nothing. VoucherReconciliationRejections gives a typed list, and VoucherReconciliation
' carries the HasRejectReasons and RejectVoucher strings beside the same id.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class VoucherReconciliationRejection
    Inherits BusinessObject

#Region " Table Control Fields "
    ''' <summary>
    ''' Same Integer id as VoucherReconciliation.VoucherReconciliationID; nothing here keeps it
    ''' unique, so several rejections may share one id.
    ''' </summary>
    Private mVoucherReconciliationID As Integer
    Private mRejectionDate As DateTime
    ''' <summary>
    ''' A free string code; no list of allowed codes is checked here.
    ''' </summary>
    Private mRejectionCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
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

    Public Property RejectionDate() As Date
        Get
            Return mRejectionDate
        End Get
        Set
            mRejectionDate = Value
        End Set
    End Property

    Public Property RejectionCode() As String
        Get
            Return mRejectionCode
        End Get
        Set
            mRejectionCode = Value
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

    Protected Overrides Sub InitObject()
        FieldMappings = VoucherReconciliationRejectionMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mVoucherReconciliationID = 0
        ' Assigning Nothing stores Date.MinValue, so an unset rejection date reads as 1 January
        ' 0001.
        mRejectionDate = Nothing
        mRejectionCode = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

#End Region

#Region " Property Verifications "
    ''' <summary>
    ''' Empty, so no rule is enforced.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region
End Class
