' Holds, for one reconciliation and one distribution item, the quantity and amount allowed, plus
' who created the row and who last changed it. The constructor calls InitObject, which binds the
' object to VoucherReconciliationItemMapping through FieldValues.Load and resets all eight fields
' to 0, empty or Nothing. VoucherReconciliationViewItem carries the same item id, allowed quantity
' and allowed amount next to a serial number instead of a reconciliation id.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class VoucherReconciliationItem
    Inherits BusinessObject

#Region " Table Control Fields "
    ''' <summary>
    ''' Same Integer id as VoucherReconciliation.VoucherReconciliationID; together with
    ''' DistributionItemID, it names what the allowance is for.
    ''' </summary>
    Private mVoucherReconciliationID As Integer
    Private mDistributionItemID As Integer
    Private mItemQuantityAllowed As Integer
    ''' <summary>
    ''' Decimal; nothing here limits it by the quantity or by any maximum.
    ''' </summary>
    Private mAmtAllowed As Decimal
    Private mCreateUserId As String
    ''' <summary>
    ''' Reset to Nothing, which reads as Date.MinValue until a load or a set.
    ''' </summary>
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

    Public Property AmtAllowed() As Decimal
        Get
            Return mAmtAllowed
        End Get
        Set
            mAmtAllowed = Value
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
        ' Resets the object at construction so the mappings are in place first.
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        FieldMappings = VoucherReconciliationItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mVoucherReconciliationID = 0
        mDistributionItemID = 0
        mItemQuantityAllowed = 0
        mAmtAllowed = 0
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
