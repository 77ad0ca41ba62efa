' Holds one consignment transaction as a business object: the inventory record and location it
' touches, the consigned date, a quantity, and create and modify audit stamps. Construction runs
' the base constructor and then InitObject, which attaches the mappings from
' InventoryConsignedTransMapping, loads FieldValues from them and resets every backing field. The
' properties are plain get/set pairs with no checks, and Verify adds no broken rules, so the
' caller owns every value placed here.
Option Strict On
Option Explicit On

Imports RALRIVEL.Inventory.Mapping

Namespace WIC.Inventory

    ''' <summary>
    ''' The properties read and write only their private fields; none of them touches FieldValues.
    ''' </summary>
    Public Class InventoryConsignedTrans
        Inherits DRALENIA.BPDS.BusinessObject

#Region "  Declarations  "
        'These are private variables that the class uses to hold the property value.
        'The values of these variables are not directly exposed to the client:

        Private mInventoryConsignedTransId As Integer
        Private mInventoryId As Integer
        Private mInventoryLocationId As Integer
        Private mConsignedDate As Date
        Private mQuantity As Integer
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date
#End Region

#Region "  Properties  "

        Public Property InventoryConsignedTransId() As Integer
            Get
                Return mInventoryConsignedTransId
            End Get
            Set(ByVal Value As Integer)
                mInventoryConsignedTransId = Value
            End Set
        End Property


        Public Property InventoryId() As Integer
            Get
                Return mInventoryId
            End Get
            Set(ByVal Value As Integer)
                mInventoryId = Value
            End Set
        End Property

        Public Property InventoryLocationId() As Integer
            Get
                Return mInventoryLocationId
            End Get
            Set(ByVal Value As Integer)
                mInventoryLocationId = Value
            End Set
        End Property


        Public Property ConsignedDate() As Date
            Get
                Return mConsignedDate
            End Get
            Set(ByVal Value As Date)
                mConsignedDate = Value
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

#End Region

#Region "  Constructors  "

        Public Sub New()
            MyBase.New()

            ' InitObject runs after MyBase.New returns, so the base object is built before
            ' mappings and defaults are applied; because InitObject is overridable, a subclass
            ' override would run here instead.
            InitObject()

        End Sub

#End Region

#Region "  Public Methods  "

        ''' <summary>
        ''' FieldMappings must be set before FieldValues.Load, because Load is handed that same
        ''' property; reversing the two lines would load whatever mapping value was there before.
        ''' </summary>
        Protected Overrides Sub InitObject()
            ' This sub initializes the object. 

            MyBase.FieldMappings = InventoryConsignedTransMapping.GetMappings()

            'Load the fieldvalues collection with the mappings
            FieldValues.Load(FieldMappings)

            ' Ids start at 0 and user ids at an empty string rather than Nothing, so a new object
            ' can be read without null checks.
            Me.mInventoryConsignedTransId = 0
            Me.mInventoryId = 0
            Me.mInventoryLocationId = 0
            ' The time-only literal #12:00:00 AM# equals Date.MinValue, so ConsignedDate,
            ' CreateDate and ModifyDate all start at Date.MinValue.
            Me.mConsignedDate = #12:00:00 AM#
            Me.mQuantity = 0
            Me.mCreateUserId = ""
            Me.mCreateDate = #12:00:00 AM#
            Me.mModifyUserId = ""
            Me.mModifyDate = #12:00:00 AM#
        End Sub

        ''' <summary>
        ''' Adds nothing to BrokenRules, so a zero Quantity, zero ids or empty user ids all pass
        ''' this type's own check.
        ''' </summary>
        Public Overrides Sub Verify()
            'called by the BusinessList.Add method
            'called by the BusinessList.Insert method
            'called by the ValidationScheme.Check

        End Sub
#End Region

    End Class

End Namespace
