' Holds one row of allowed items tied to a voucher serial number: the distribution item id, with
' the quantity and amount allowed. The constructor calls InitObject, which binds the object to
' VoucherReconciliationViewItemMapping through FieldValues.Load and resets all four fields.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class VoucherReconciliationViewItem
    Inherits BusinessObject

#Region " Table Control Fields "
    Private mSerialNo As String
    Private mDistributionItemID As Integer
    Private mItemQuantityAllowed As Integer
    ''' <summary>
    ''' An Integer here, while VoucherReconciliationItem.AmtAllowed is a Decimal, so copying between
    ''' them needs a conversion.
    ''' </summary>
    Private mAmtAllowed As Integer
#End Region    'End Region  - Table Control Fields 

#Region " Table Control Properties "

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

    Public Property ItemQuantityAllowed() As Integer
        Get
            Return mItemQuantityAllowed
        End Get
        Set
            mItemQuantityAllowed = Value
        End Set
    End Property

    Public Property AmtAllowed() As Integer
        Get
            Return mAmtAllowed
        End Get
        Set
            mAmtAllowed = Value
        End Set
    End Property

#End Region    'End Region  - Table Control Properties 

#Region " Object Lifetime "

    Public Sub New()
        ' Resets at construction so the mappings load first.
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        FieldMappings = VoucherReconciliationViewItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mSerialNo = ""
        mDistributionItemID = 0
        mItemQuantityAllowed = 0
        mAmtAllowed = 0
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
