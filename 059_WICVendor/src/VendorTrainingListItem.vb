' One row of a vendor training list, holding vendor identity and location fields, a status and
' store type, a state code and an attached VendorEvent object. The constructor creates the
' VendorEvent, so the VendorEvent property is not Nothing on a new item. InitObject attaches the
' mappings from VendorTrainingListItemMapping, loads the base FieldValues from them and resets the
' scalar fields to empty strings or zero. InitObject does not touch mVendorEvent, so the event
' object created in the constructor survives a reset.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports DRALENIA.BPDS.Base

Public Class VendorTrainingListItem
    Inherits BusinessObject

    'Vendor
    Private mVendorId As String
    Private mVendorName As String
    Private mPhysicalAddress1 As String
    Private mPhysicalAddress2 As String
    Private mStoreType As Integer
    ''' <summary>
    ''' The peer group is held as a String while its property is typed Integer, so each get and set
    ''' converts between the two implicitly. A non-numeric value in this field makes the getter
    ''' throw InvalidCastException.
    ''' </summary>
    Private mPeerGroup As String
    Private mStatus As String
    Private mCounty As String
    Private mCity As String
    Private mZipCode As String
    Private mAgencyId As String

    'Event
    Private mVendorEvent As VendorEvent

    'State code
    Private mStateCode As String

    ''' <summary>
    ''' The state code is set only through this property and is reset to empty by InitObject, and no
    ''' format is checked.
    ''' </summary>
    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal value As String)
            mStateCode = value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Public Property VendorName() As String
        Get
            Return mVendorName
        End Get
        Set(ByVal Value As String)
            mVendorName = Value
        End Set
    End Property

    Public Property PhysicalAddress1() As String
        Get
            Return mPhysicalAddress1
        End Get
        Set(ByVal Value As String)
            mPhysicalAddress1 = Value
        End Set
    End Property

    Public Property PhysicalAddress2() As String
        Get
            Return mPhysicalAddress2
        End Get
        Set(ByVal Value As String)
            mPhysicalAddress2 = Value
        End Set
    End Property

    Public Property StoreType() As Integer
        Get
            Return mStoreType
        End Get
        Set(ByVal Value As Integer)
            mStoreType = Value
        End Set
    End Property

    Public Property PeerGroup() As Integer
        Get
            Return mPeerGroup
        End Get
        Set(ByVal Value As Integer)
            mPeerGroup = Value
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

    Public Property County() As String
        Get
            Return mCounty
        End Get
        Set(ByVal Value As String)
            mCounty = Value
        End Set
    End Property

    Public Property City() As String
        Get
            Return mCity
        End Get
        Set(ByVal Value As String)
            mCity = Value
        End Set
    End Property

    Public Property ZipCode() As String
        Get
            Return mZipCode
        End Get
        Set(ByVal Value As String)
            mZipCode = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property VendorEvent() As VendorEvent
        Get
            Return mVendorEvent
        End Get
        Set(ByVal Value As VendorEvent)
            mVendorEvent = Value
        End Set
    End Property

    Public Sub New()

        ' The event is created here rather than in InitObject, so the property returns an object
        ' from the start and a later InitObject call keeps that same object.
        mVendorEvent = New VendorEvent

    End Sub

    Protected Overrides Sub InitObject()

        MyBase.FieldMappings = VendorTrainingListItemMapping.GetMappings()
        MyBase.FieldValues.Load(MyBase.FieldMappings)

        mVendorId = ""
        mVendorName = ""
        mPhysicalAddress1 = ""
        mPhysicalAddress2 = ""
        mStoreType = 0
        ' CStr(0) stores the text "0", which the Integer PeerGroup getter reads back as 0.
        mPeerGroup = CStr(0)
        mStatus = ""
        mCounty = ""
        mCity = ""
        mZipCode = ""
        mAgencyId = ""
        mStateCode = ""
    End Sub

    'The Verify method actually doesn't do anything.  It's just required by the base class.
    Public Overrides Sub Verify()

    End Sub
End Class
