' Records one receipt of goods against an order line: the ids of the receipt, the order request
' and the order item, the quantity received, the receipt date, and audit fields. Construction runs
' the base constructor and then InitObject. InitObject installs this type's field mappings, loads
' them into FieldValues, and zeroes or blanks all nine fields. OrderItemReceiveds wraps a
' BusinessObjectCollection and returns its elements cast to this type through a read-only indexer.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports System
Imports WIC.Inventory.Mapping

Namespace WIC.Inventory

    Public Class OrderItemReceived
        Inherits BusinessObject

#Region "Class Variables"
        ''' <summary>
        ''' Nothing in this class stops several receipts from sharing one OrderItemId. Nothing here
        ''' sums their Quantity against what was ordered on that line.
        ''' </summary>
        Private mOrderItemReceivedId As Integer
        Private mOrderRequestId As Integer
        Private mOrderItemId As Integer
        Private mQuantity As Integer
        Private mReceivedDate As Date
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date

#End Region

#Region "Public Properties"
        Public Property OrderItemReceivedId() As Integer
            Get
                Return mOrderItemReceivedId
            End Get

            Set(ByVal Value As Integer)
                mOrderItemReceivedId = Value
            End Set
        End Property
        Public Property OrderRequestId() As Integer
            Get
                Return mOrderRequestId
            End Get

            Set(ByVal Value As Integer)
                mOrderRequestId = Value
            End Set
        End Property
        Public Property OrderItemId() As Integer
            Get
                Return mOrderItemId
            End Get

            Set(ByVal Value As Integer)
                mOrderItemId = Value
            End Set
        End Property
        Public Property Quantity() As Integer
            Get
                Return mQuantity
            End Get

            Set(ByVal Value As Integer)
                mQuantity = Value
            End Set
        End Property
        Public Property ReceivedDate() As Date
            Get
                Return mReceivedDate
            End Get

            Set(ByVal Value As Date)
                mReceivedDate = Value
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
        Public Property CreateUserId() As String
            Get
                Return mCreateUserId
            End Get

            Set(ByVal Value As String)
                mCreateUserId = Value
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
        Public Property ModifyUserId() As String
            Get
                Return mModifyUserId
            End Get

            Set(ByVal Value As String)
                mModifyUserId = Value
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
        Protected Overrides Sub InitObject()
            FieldMappings = OrderItemReceivedMapping.GetMappings()
            FieldValues.Load(FieldMappings)
            mOrderItemReceivedId = 0
            mOrderRequestId = 0
            mOrderItemId = 0
            mQuantity = 0
            ' ReceivedDate starts at Date.MinValue, as the audit dates do, so a receipt date that
            ' was never set reads as MinValue rather than Nothing.
            mReceivedDate = Date.MinValue
            mCreateDate = Date.MinValue
            ' String.Empty here and "" in the sibling classes give the same zero-length string.
            mCreateUserId = String.Empty
            mModifyDate = Date.MinValue
            mModifyUserId = String.Empty
        End Sub

        ''' <summary>
        ''' Nothing is validated, so a Quantity of 0 or below is accepted as set.
        ''' </summary>
        Public Overrides Sub Verify()
            'Do nothing
        End Sub
#End Region

    End Class

    Public Class OrderItemReceiveds
        Inherits BusinessObjectCollection

        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As OrderItemReceived
            Get

                ' Only a getter is shadowed, so elements cannot be replaced by index through this
                ' typed view. An element of the wrong type makes the CType cast throw
                ' InvalidCastException.
                Return CType(MyBase.Item(index), OrderItemReceived)

            End Get
        End Property
#Region "Public Properties"
#End Region

    End Class


End Namespace
