' Holds one item line of a voucher: the batch id and serial number name the voucher, and the
' distribution item id names the item, together with its quantity, its description, a maximum
' amount, and the allowed quantity and amount. The constructor calls InitObject, which binds the
' object to VoucherDetailItemMapping through FieldValues.Load and resets all eight fields.
' VoucherDetailItems gives a typed list of these lines.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class VoucherDetailItem
    Inherits BusinessObject

#Region " Table Control Fields "
    ''' <summary>
    ''' Holds no id of its own; the batch id, the serial number and the item id are the only
    ''' identifying fields.
    ''' </summary>
    Private mVoucherBatchID As Integer
    Private mSerialNo As String
    Private mDistributionItemID As Integer
    ''' <summary>
    ''' ItemQuantity and AllowQuantity are separate Integers; no bound ties one to the other here.
    ''' </summary>
    Private mItemQuantity As Integer
    Private mDescription As String
    ''' <summary>
    ''' MaxAmount and AllowAmount are Decimal; nothing here keeps AllowAmount within MaxAmount.
    ''' </summary>
    Private mMaxAmount As Decimal
    Private mAllowQuantity As Integer
    Private mAllowAmount As Decimal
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

    Public Property SerialNo() As String
        Get
            Return mSerialNo
        End Get
        Set
            mSerialNo = Value
        End Set
    End Property

    Public Property DistributionItemID() As Integer
        Get
            Return mDistributionItemID
        End Get
        Set
            mDistributionItemID = Value
        End Set
    End Property

    Public Property ItemQuantity() As Integer
        Get
            Return mItemQuantity
        End Get
        Set
            mItemQuantity = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set
            mDescription = Value
        End Set
    End Property

    Public Property MaxAmount() As Decimal
        Get
            Return mMaxAmount
        End Get
        Set
            mMaxAmount = Value
        End Set
    End Property

    Public Property AllowQuantity() As Integer
        Get
            Return mAllowQuantity
        End Get
        Set
            mAllowQuantity = Value
        End Set
    End Property

    Public Property AllowAmount() As Decimal
        Get
            Return mAllowAmount
        End Get
        Set
            mAllowAmount = Value
        End Set
    End Property

#End Region    'End Region  - Table Control Properties 

#Region " Object Lifetime "

    Public Sub New()
        ' Resets the object before first use.
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        FieldMappings = VoucherDetailItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mVoucherBatchID = 0
        mSerialNo = ""
        mDistributionItemID = 0
        mItemQuantity = 0
        mDescription = ""
        mMaxAmount = 0
        mAllowQuantity = 0
        mAllowAmount = 0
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
