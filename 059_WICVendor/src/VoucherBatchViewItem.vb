' Holds one row of a voucher batch listing: the batch id, a vendor id, a trade name, a
' description, and the opened, posted and closed dates. The constructor calls InitObject, which
' binds the object to VoucherBatchViewItemMapping through FieldValues.Load, then resets the id and
' text fields to 0 or empty and the opened and posted dates to Nothing. VoucherBatchViewItems
' gives a typed list of these rows.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class VoucherBatchViewItem
    Inherits BusinessObject

#Region " Table Control Fields "
    Private mVoucherBatchID As Integer
    Private mVendorID As String
    Private mTradeName As String
    Private mDescription As String
    ''' <summary>
    ''' These are DateTime values, so a date that is not set reads as Date.MinValue, never as a
    ''' null.
    ''' </summary>
    Private mDateOpened As DateTime
    Private mDatePosted As DateTime
    Private mDateClosed As DateTime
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

    Public Property VendorID() As String
        Get
            Return mVendorID
        End Get
        Set
            mVendorID = Value
        End Set
    End Property

    Public Property TradeName() As String
        Get
            Return mTradeName
        End Get
        Set
            mTradeName = Value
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

    Public Property DateOpened() As Date
        Get
            Return mDateOpened
        End Get
        Set
            mDateOpened = Value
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

    Public Property DateClosed() As Date
        Get
            Return mDateClosed
        End Get
        Set
            mDateClosed = Value
        End Set
    End Property

#End Region    'End Region  - Table Control Properties 

#Region " Object Lifetime "

    Public Sub New()
        ' Runs the reset at construction so the mappings are loaded before first use.
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        FieldMappings = VoucherBatchViewItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mVoucherBatchID = 0
        mVendorID = ""
        mTradeName = ""
        mDescription = ""
        ' Assigning Nothing stores Date.MinValue; for example, an unset DateOpened reads as 1
        ' January 0001.
        mDateOpened = Nothing
        mDatePosted = Nothing
    End Sub

#End Region

#Region " Property Verifications "
    ''' <summary>
    ''' Empty, so no values are checked.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region
End Class
