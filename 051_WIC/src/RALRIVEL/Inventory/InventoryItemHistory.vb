' Holds one history snapshot of an inventory item: its own history id, the inventory, item and
' location ids, product id, serial number, status and status date, consigned date, loaned location
' and audit stamps. The fields repeat those of InventoryItem with ProductId and the history id
' added, but nothing here copies values from an InventoryItem; the caller fills each property. The
' constructor runs InitObject, which binds InventoryItemHistoryMapping, loads FieldValues and
' resets every backing field, and Verify adds no rules.
Imports System
Imports RALRIVEL.Inventory.Mapping

Namespace WIC.Inventory

''' <summary>
''' All properties are direct get/set pairs over the private fields below.
''' </summary>
Public Class InventoryItemHistory
    Inherits DRALENIA.BPDS.BusinessObject

#Region "  Declarations  "

    'These are private variables that the class uses to hold the property value.
    'The values of these variables are not directly exposed to the client:

    Private mInventoryItemHistoryId As Integer
    Private mInventoryId As Integer
    Private mInventoryItemId As Integer
    Private mInventoryLocationId As Integer
    ''' <summary>
    ''' ProductId exists here but not on InventoryItem, so a history entry built from an item needs
    ''' the product id from another source.
    ''' </summary>
    Private mProductId As Integer
    Private mSerialNumber As String
    ''' <summary>
    ''' Status and StatusDate are independent fields; setting one never changes the other.
    ''' </summary>
    Private mStatus As String
    Private mStatusDate As Date
    Private mConsignedDate As Date
    Private mLoanedLocation As String
    Private mCreateDate As Date
    Private mCreateUserId As String
    Private mModifyDate As Date
    Private mModifyUserId As String

#End Region

#Region "  Properties  "

    Public Property InventoryItemHistoryId() As Integer
        Get
            Return mInventoryItemHistoryId
        End Get
        Set(ByVal Value As Integer)
            mInventoryItemHistoryId = Value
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

    Public Property InventoryLocationId() As Integer
        Get
            Return mInventoryLocationId
        End Get
        Set(ByVal Value As Integer)
            mInventoryLocationId = Value
        End Set
    End Property

    Public Property ProductId() As Integer
        Get
            Return mProductId
        End Get
        Set(ByVal Value As Integer)
            mProductId = Value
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

    Public Property ConsignedDate() As Date
        Get
            Return mConsignedDate
        End Get
        Set(ByVal Value As Date)
            mConsignedDate = Value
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

#Region "  Constructors  "

    Public Sub New()
        MyBase.New()

        ' InitObject runs after the base constructor so the mappings and defaults exist before any
        ' caller sets a property.
        InitObject()

    End Sub

#End Region

#Region "  Public Methods  "

    ''' <summary>
    ''' FieldMappings is assigned first because FieldValues.Load is passed that property.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' This sub initializes the object. 

        MyBase.FieldMappings = InventoryItemHistoryMapping.GetMappings()

        'Load the fieldvalues collection with the mappings
        FieldValues.Load(FieldMappings)

        ' Each of the five id fields starts at 0, including the history id and ProductId.
        mInventoryItemHistoryId = 0
        mInventoryId = 0
        mInventoryItemId = 0
        mInventoryLocationId = 0
        mProductId = 0
        mSerialNumber = ""
        mStatus = ""
        ' The midnight literal equals Date.MinValue, so StatusDate, ConsignedDate, CreateDate and
        ' ModifyDate all start there.
        mStatusDate = #12:00:00 AM#
        mConsignedDate = #12:00:00 AM#
        mLoanedLocation = ""
        mCreateDate = #12:00:00 AM#
        mCreateUserId = ""
        mModifyDate = #12:00:00 AM#
        mModifyUserId = ""

    End Sub

    ''' <summary>
    ''' Adds no rules, so a history entry with zero ids or empty strings passes this check.
    ''' </summary>
    Public Overrides Sub Verify()
        'called by the BusinessList.Add method
        'called by the BusinessList.Insert method
        'called by the ValidationScheme.Check

    End Sub

#End Region

End Class


End Namespace
