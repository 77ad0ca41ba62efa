' Represents one issue of inventory as a business object: the inventory record and item issued,
' the customer, an id named InventorIssuedEsignId, the issued quantity and date, return details
' and audit stamps. The constructor calls the base constructor and then InitObject, which binds
' the mappings from InventoryIssuedMapping, loads FieldValues from them and sets every backing
' field to zero, an empty string or the midnight date literal. Properties pass values straight
' through and Verify records no rules, so consistency between fields is left to the caller.
Option Strict On
Option Explicit On

Imports RALRIVEL.Inventory.Mapping

Namespace WIC.Inventory

    ''' <summary>
    ''' Each property is a direct get/set on one private field with no validation of its own.
    ''' </summary>
    Public Class InventoryIssued
        Inherits DRALENIA.BPDS.BusinessObject

#Region "  Declarations  "
        'These are private variables that the class uses to hold the property value.
        'The values of these variables are not directly exposed to the client:

        Private mInventoryIssuedId As Integer
        Private mInventoryId As Integer
        Private mInventoryItemId As Integer
        Private mCustomerId As Integer
        ''' <summary>
        ''' The same spelling is used by the field, the property and InitObject, so renaming it
        ''' means changing all three places in this file.
        ''' </summary>
        Private mInventorIssuedEsignId As Integer
        Private mReturnedItemId As Integer
        Private mIssuedDate As Date
        Private mQuantity As Integer
        ''' <summary>
        ''' ReturnedDate keeps Date.MinValue until set, so a caller can compare against
        ''' Date.MinValue to see that no return date was assigned.
        ''' </summary>
        Private mReturnedDate As Date
        ''' <summary>
        ''' Return reason as a free string; InitObject sets it to an empty string and no list of
        ''' allowed codes is checked here.
        ''' </summary>
        Private mReturnedreasonCD As String
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date
#End Region

#Region "  Properties  "

        Public Property InventoryIssuedId() As Integer
            Get
                Return mInventoryIssuedId
            End Get
            Set(ByVal Value As Integer)
                mInventoryIssuedId = Value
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

        Public Property InventoryItemId() As Integer
            Get
                Return mInventoryItemId
            End Get
            Set(ByVal Value As Integer)
                mInventoryItemId = Value
            End Set
        End Property

        Public Property CustomerId() As Integer
            Get
                Return mCustomerId
            End Get
            Set(ByVal Value As Integer)
                mCustomerId = Value
            End Set
        End Property

        Public Property InventorIssuedEsignId() As Integer
            Get
                Return mInventorIssuedEsignId
            End Get
            Set(ByVal Value As Integer)
                mInventorIssuedEsignId = Value
            End Set
        End Property

        Public Property ReturnedItemId() As Integer
            Get
                Return mReturnedItemId
            End Get
            Set(ByVal Value As Integer)
                mReturnedItemId = Value
            End Set
        End Property

        Public Property IssuedDate() As Date
            Get
                Return mIssuedDate
            End Get
            Set(ByVal Value As Date)
                mIssuedDate = Value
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

        Public Property ReturnedDate() As Date
            Get
                Return mReturnedDate
            End Get
            Set(ByVal Value As Date)
                mReturnedDate = Value
            End Set
        End Property

        Public Property ReturnedreasonCD() As String
            Get
                Return mReturnedreasonCD
            End Get
            Set(ByVal Value As String)
                mReturnedreasonCD = Value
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

            ' The base constructor completes first, and only then are mappings and defaults
            ' applied by InitObject.
            InitObject()

        End Sub

#End Region

#Region "  Public Methods  "

        ''' <summary>
        ''' Load receives FieldMappings, so the mapping assignment above it has to stay first.
        ''' </summary>
        Protected Overrides Sub InitObject()
            ' This sub initializes the object. 

            MyBase.FieldMappings = InventoryIssuedMapping.GetMappings()

            'Load the fieldvalues collection with the mappings
            FieldValues.Load(FieldMappings)

            ' Each of the six id fields starts at 0, so 0 is what callers see for any id they have
            ' not set.
            Me.mInventoryIssuedId = 0
            Me.mInventoryId = 0
            Me.mInventoryItemId = 0
            Me.mCustomerId = 0
            Me.mInventorIssuedEsignId = 0
            Me.mReturnedItemId = 0
            ' #12:00:00 AM# is a time-only literal that VB gives the date part of Date.MinValue,
            ' so IssuedDate, ReturnedDate, CreateDate and ModifyDate all start equal to
            ' Date.MinValue.
            Me.mIssuedDate = #12:00:00 AM#
            Me.mQuantity = 0
            Me.mReturnedDate = #12:00:00 AM#
            Me.mReturnedreasonCD = ""
            Me.mCreateUserId = ""
            Me.mCreateDate = #12:00:00 AM#
            Me.mModifyUserId = ""
            Me.mModifyDate = #12:00:00 AM#
        End Sub

        ''' <summary>
        ''' Adds no rules, so a Quantity of 0 is accepted here, whereas
        ''' InventoryIssuedListItem.Verify rejects it.
        ''' </summary>
        Public Overrides Sub Verify()
            'called by the BusinessList.Add method
            'called by the BusinessList.Insert method
            'called by the ValidationScheme.Check

        End Sub
#End Region

    End Class

End Namespace
