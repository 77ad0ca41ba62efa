' Represents one inventory item tracked by serial number, with the inventory record and location
' it belongs to, a status string and its date, a loaned location, a consigned date and audit
' stamps. Construction calls InitObject, which binds the mappings from InventoryItemMapping, loads
' FieldValues from them and sets starting values. Properties are plain pass-throughs and Verify
' adds no rules, so status values and dates are taken as given. InventoryItems is the typed list
' of these objects.
Option Strict On
Option Explicit On

Imports RALRIVEL.Inventory.Mapping

Namespace WIC.Inventory

    ''' <summary>
    ''' No property setter has side effects; changing one field never updates another.
    ''' </summary>
    Public Class InventoryItem
        Inherits DRALENIA.BPDS.BusinessObject

#Region "  Declarations  "
        'These are private variables that the class uses to hold the property value.
        'The values of these variables are not directly exposed to the client:

        Private mInventoryItemId As Integer
        Private mInventoryId As Integer
        Private mInventoryLocationId As Integer
        Private mSerialNumber As String
        ''' <summary>
        ''' Status is free text with no allowed set enforced here, and setting it does not touch
        ''' StatusDate; the caller has to set both.
        ''' </summary>
        Private mStatus As String
        Private mStatusDate As Date
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date
        ''' <summary>
        ''' LoanedLocation is a String, not an integer id like InventoryLocationId; InitObject sets
        ''' it to an empty string.
        ''' </summary>
        Private mLoanedLocation As String
        Private mConsignedDate As Date
#End Region

#Region "  Properties  "

        Public Property InventoryItemId() As Integer
            Get
                Return mInventoryItemId
            End Get
            Set(ByVal Value As Integer)
                mInventoryItemId = Value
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

        Public Property SerialNumber() As String
            Get
                Return mSerialNumber
            End Get
            Set(ByVal Value As String)
                mSerialNumber = Value
            End Set
        End Property

        Public Property Status() As String
            Get
                Return mStatus
            End Get
            Set(ByVal Value As String)
                mStatus = Value
            End Set
        End Property

        Public Property StatusDate() As Date
            Get
                Return mStatusDate
            End Get
            Set(ByVal Value As Date)
                mStatusDate = Value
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


        Public Property LoanedLocation() As String
            Get
                Return mLoanedLocation
            End Get
            Set(ByVal Value As String)
                mLoanedLocation = Value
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

#End Region

#Region "  Constructors  "

        Public Sub New()
            MyBase.New()

            ' Defaults come from InitObject, called once the base constructor has finished.
            InitObject()

        End Sub

#End Region

#Region "  Public Methods  "

        ''' <summary>
        ''' The mapping assignment precedes FieldValues.Load because Load reads FieldMappings.
        ''' </summary>
        Protected Overrides Sub InitObject()
            ' This sub initializes the object. 

            MyBase.FieldMappings = InventoryItemMapping.GetMappings()

            'Load the fieldvalues collection with the mappings
            FieldValues.Load(FieldMappings)

            ' Ids start at 0 and strings at an empty string, so a new object has no Nothing
            ' strings among the fields set here.
            Me.mInventoryItemId = 0
            Me.mInventoryId = 0
            Me.mInventoryLocationId = 0
            Me.mSerialNumber = ""
            Me.mStatus = ""
            ' The time-only literal equals Date.MinValue, so StatusDate, CreateDate and ModifyDate
            ' start at Date.MinValue.
            Me.mStatusDate = #12:00:00 AM#
            Me.mCreateUserId = ""
            Me.mCreateDate = #12:00:00 AM#
            Me.mModifyUserId = ""
            Me.mModifyDate = #12:00:00 AM#
            ' mConsignedDate is not assigned here; on a new object it holds the Date default,
            ' which is Date.MinValue as well.
            Me.mLoanedLocation = ""
        End Sub

        ''' <summary>
        ''' No rules are added, so an empty SerialNumber or Status passes this type's check.
        ''' </summary>
        Public Overrides Sub Verify()
            'called by the BusinessList.Add method
            'called by the BusinessList.Insert method
            'called by the ValidationScheme.Check

        End Sub
#End Region

    End Class

End Namespace
