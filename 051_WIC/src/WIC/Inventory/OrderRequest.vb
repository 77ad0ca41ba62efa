' Models an order request placed with an external vendor: its dates, status, reference number,
' cancellation details, who ordered it, the amount, audit fields and its collection of order
' lines. The constructor calls the base constructor and then InitObject. InitObject assigns this
' type's field mappings, loads them into FieldValues, and resets each scalar field; the line
' collection is the one field it does not touch. OrderRequests is the typed collection of
' requests, with a read-only indexer.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports System
Imports WIC.Inventory.Mapping

Namespace WIC.Inventory

    Public Class OrderRequest
        Inherits BusinessObject

#Region "Class Variables"
        Private mOrderRequestId As Integer
        ''' <summary>
        ''' ExternalVendorId holds only the vendor's number, not a vendor object.
        ''' </summary>
        Private mExternalVendorId As Integer
        Private mOrderDate As Date
        Private mDueDate As Date
        Private mStatusCode As String
        Private mRefNumber As String
        ''' <summary>
        ''' CancelDate and CancelReasonCode start as Date.MinValue and an empty string. Nothing here
        ''' requires them to be set together or ties them to StatusCode.
        ''' </summary>
        Private mCancelDate As Date
        Private mCancelReasonCode As String
        Private mOrderedBy As String
        ''' <summary>
        ''' OrderAmount is set independently of the lines in OrderItems, since nothing in this class
        ''' adds up their EstimatedCost values. After InitObject it is 0 whatever the lines hold.
        ''' </summary>
        Private mOrderAmount As Decimal
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date
        ''' <summary>
        ''' This field is not reset by InitObject, so OrderItems returns Nothing on a new request
        ''' until a collection is assigned. The setter stores the reference it is given, so changes
        ''' made to that collection elsewhere show up through this property.
        ''' </summary>
        Private mOrderItems As OrderItems
#End Region

#Region "Public Properties"

        Public Property OrderRequestId() As Integer
            Get
                Return mOrderRequestId
            End Get
            Set(ByVal Value As Integer)
                mOrderRequestId = Value
            End Set
        End Property

        Public Property ExternalVendorId() As Integer
            Get
                Return mExternalVendorId
            End Get
            Set(ByVal Value As Integer)
                mExternalVendorId = Value
            End Set
        End Property

        Public Property OrderDate() As Date
            Get
                Return mOrderDate
            End Get
            Set(ByVal Value As Date)
                mOrderDate = Value
            End Set
        End Property

        Public Property DueDate() As Date
            Get
                Return mDueDate
            End Get
            Set(ByVal Value As Date)
                mDueDate = Value
            End Set
        End Property

        Public Property StatusCode() As String
            Get
                Return mStatusCode
            End Get
            Set(ByVal Value As String)
                mStatusCode = Value
            End Set
        End Property

        Public Property RefNumber() As String
            Get
                Return mRefNumber
            End Get
            Set(ByVal Value As String)
                mRefNumber = Value
            End Set
        End Property

        Public Property CancelDate() As Date
            Get
                Return mCancelDate
            End Get
            Set(ByVal Value As Date)
                mCancelDate = Value
            End Set
        End Property

        Public Property CancelReasonCode() As String
            Get
                Return mCancelReasonCode
            End Get
            Set(ByVal Value As String)
                mCancelReasonCode = Value
            End Set
        End Property

        Public Property OrderedBy() As String
            Get
                Return mOrderedBy
            End Get
            Set(ByVal Value As String)
                mOrderedBy = Value
            End Set
        End Property

        Public Property OrderAmount() As Decimal
            Get
                Return mOrderAmount
            End Get
            Set(ByVal Value As Decimal)
                mOrderAmount = Value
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

        Public Property OrderItems() As OrderItems
            Get
                Return mOrderItems
            End Get
            Set(ByVal Value As OrderItems)
                mOrderItems = Value
            End Set
        End Property

#End Region

#Region "Constructors"
        Public Sub New()
            MyBase.New()
            InitObject()
        End Sub

#End Region

#Region "Methods"
        ''' <summary>
        ''' InitObject is called from the constructor after MyBase.New, so the mappings and defaults
        ''' are in place before any property is read.
        ''' </summary>
        Protected Overrides Sub InitObject()
            FieldMappings = OrderRequestMapping.GetMappings()
            FieldValues.Load(FieldMappings)
            mOrderRequestId = 0
            mExternalVendorId = 0
            mOrderDate = Date.MinValue
            mDueDate = Date.MinValue
            mStatusCode = ""
            mRefNumber = ""
            mCancelDate = Date.MinValue
            mCancelReasonCode = ""
            mOrderedBy = ""
            mOrderAmount = 0.0
            mCreateUserId = ""
            mCreateDate = Date.MinValue
            mModifyUserId = ""
            mModifyDate = Date.MinValue
        End Sub

        ''' <summary>
        ''' No check runs here, so for example a DueDate earlier than OrderDate is kept unchanged.
        ''' </summary>
        Public Overrides Sub Verify()
            'Do nothing
        End Sub
#End Region

    End Class
    Public Class OrderRequests
        Inherits BusinessObjectCollection

        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As OrderRequest
            Get

                ' Only read access is typed here, and an element that is not an OrderRequest makes
                ' CType throw InvalidCastException.
                Return CType(MyBase.Item(index), OrderRequest)

            End Get
        End Property
    End Class
End Namespace
