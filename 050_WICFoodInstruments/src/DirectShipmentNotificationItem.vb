' Represents one line of a direct-shipment notification: the participant, the ship-to address, and
' the item, serial number and quantity shipped. Most properties simply store a value. Setting the
' first, middle or last name rebuilds ParticipantName through Utilities.FormatPersonName from all
' three current parts, so those fields share state. InitObject runs the base initialisation,
' attaches the mappings from Mapping.DirectShipmentNotificationItemMapping, and sets every field
' to String.Empty or Date.MinValue. DirectShipmentNotificationItems copies these items into new
' collections for printing.
Option Explicit On 

Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.Common.Utilities

Public Class DirectShipmentNotificationItem
    Inherits BusinessObject

    Private mStateWicID As String
    Private mIssuedDate As DateTime
    Private mDeliverySystemType As String
    '----- Partcipant info --------------
    Private mParticipantName As String
    Private mParticipantFirstName As String
    Private mParticipantMiddleName As String
    Private mParticipantLastName As String
    Private mParticipantPhone As String
    '---------------------
    Private mShipToAddress As String
    Private mShipToAddress2 As String
    Private mShipToCity As String
    Private mShipToStateCD As String
    Private mShipToZIPCode As String
    Private mSerialNumber As String
    Private mItemID As String
    Private mItemDescription As String
    ''' <summary>
    ''' Quantity is kept as text, so no numeric parsing or range check happens here.
    ''' </summary>
    Private mItemQuantity As String
    '----------------------------------------
    Public Property StateWicID() As String
        Get
            Return mStateWicID
        End Get
        Set(ByVal Value As String)
            mStateWicID = Value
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
    Public Property DeliverySystemType() As String
        Get
            Return mDeliverySystemType
        End Get
        Set(ByVal Value As String)
            mDeliverySystemType = Value
        End Set
    End Property
    Public Property ParticipantName() As String
        Get
            Return mParticipantName
        End Get
        Set(ByVal Value As String)
            mParticipantName = Value
        End Set
    End Property
    Public Property ParticipantFirstName() As String
        Get
            Return mParticipantFirstName
        End Get
        Set(ByVal Value As String)
            mParticipantFirstName = Value
            ' Uses all three stored parts, including ones not yet assigned. After InitObject those
            ' hold String.Empty, so setting only the first name passes two empty parts to
            ' FormatPersonName.
            ParticipantName = Utilities.FormatPersonName(mParticipantFirstName, mParticipantMiddleName, mParticipantLastName)
        End Set
    End Property
    Public Property ParticipantMiddleName() As String
        Get
            Return mParticipantMiddleName
        End Get
        Set(ByVal Value As String)
            mParticipantMiddleName = Value
            ' Same rebuild as the first-name setter, so the order in which the three parts are set
            ' does not change the final ParticipantName.
            ParticipantName = Utilities.FormatPersonName(mParticipantFirstName, mParticipantMiddleName, mParticipantLastName)
        End Set
    End Property
    Public Property ParticipantLastName() As String
        Get
            Return mParticipantLastName
        End Get
        Set(ByVal Value As String)
            mParticipantLastName = Value
            ' Rebuilds again; because each of the three setters recomputes the name, setting all
            ' three calls FormatPersonName three times.
            ParticipantName = Utilities.FormatPersonName(mParticipantFirstName, mParticipantMiddleName, mParticipantLastName)
        End Set
    End Property
    Public Property ParticipantPhone() As String
        Get
            Return mParticipantPhone
        End Get
        Set(ByVal Value As String)
            mParticipantPhone = Value
        End Set
    End Property
    Public Property ShipToAddress() As String
        Get
            Return mShipToAddress
        End Get
        Set(ByVal Value As String)
            mShipToAddress = Value
        End Set
    End Property
    Public Property ShipToAddress2() As String
        Get
            Return mShipToAddress2
        End Get
        Set(ByVal Value As String)
            mShipToAddress2 = Value
        End Set
    End Property
    Public Property ShipToCity() As String
        Get
            Return mShipToCity
        End Get
        Set(ByVal Value As String)
            mShipToCity = Value
        End Set
    End Property
    Public Property ShipToStateCD() As String
        Get
            Return mShipToStateCD
        End Get
        Set(ByVal Value As String)
            mShipToStateCD = Value
        End Set
    End Property
    Public Property ShipToZIPCode() As String
        Get
            Return mShipToZIPCode
        End Get
        Set(ByVal Value As String)
            mShipToZIPCode = Value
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
    Public Property ItemID() As String
        Get
            Return mItemID
        End Get
        Set(ByVal Value As String)
            mItemID = Value
        End Set
    End Property
    Public Property ItemDescription() As String
        Get
            Return mItemDescription
        End Get
        Set(ByVal Value As String)
            mItemDescription = Value
        End Set
    End Property
    Public Property ItemQuantity() As String
        Get
            Return mItemQuantity
        End Get
        Set(ByVal Value As String)
            mItemQuantity = Value
        End Set
    End Property
    '----------------------------------------
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Base initialisation runs first, then the mappings are assigned, then every private field is
    ''' reset to String.Empty or Date.MinValue so no property returns Nothing.
    ''' </summary>
    Protected Overrides Sub InitObject()
        MyBase.InitObject()
        Me.FieldMappings = Mapping.DirectShipmentNotificationItemMapping.GetMappings()
        mStateWicID = String.Empty
        mIssuedDate = Date.MinValue
        mDeliverySystemType = String.Empty
        '----- Partcipant info --------------
        mParticipantName = String.Empty
        mParticipantFirstName = String.Empty
        mParticipantMiddleName = String.Empty
        mParticipantLastName = String.Empty
        mParticipantPhone = String.Empty
        '---------------------
        mShipToAddress = String.Empty
        mShipToAddress2 = String.Empty
        mShipToCity = String.Empty
        mShipToStateCD = String.Empty
        mShipToZIPCode = String.Empty
        mSerialNumber = String.Empty
        mItemID = String.Empty
        mItemDescription = String.Empty
        mItemQuantity = String.Empty
        '----------------------------------------
    End Sub
    ''' <summary>
    ''' Performs no checks, so any field values are accepted.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class
