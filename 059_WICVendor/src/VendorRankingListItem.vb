' Holds one vendor ranking row: a peer group, the vendor's name, id and physical address, an
' agency id, a redemption month kept as text, and the checks and amount redeemed. The constructor
' runs InitObject, which takes the field mappings from VendorRankingListItemMapping, loads them
' into FieldValues and then resets the private fields, so a new row has numbers at 0 and strings
' empty rather than Nothing. VendorRankingListItems holds these rows by index.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS

Public Class VendorRankingListItem
    Inherits BusinessObject

#Region " Property Declarations "

    ''' <summary>
    ''' An Integer, unlike the string ids below; 0 after InitObject.
    ''' </summary>
    Private mPeerGroupId As Integer
    Private mPeerGroupDescription As String
    Private mVendorName As String
    Private mVendorId As String
    Private mPhysicalAddress1 As String
    Private mPhysicalAddress2 As String
    Private mPhysicalCity As String
    Private mPhysicalStateCode As String
    Private mPhysicalZipCode As String
    Private mAgencyId As String
    ''' <summary>
    ''' The month is text, not a Date, so its format is whatever the assigning code supplies; it is
    ''' empty after InitObject.
    ''' </summary>
    Private mRedemptionMonth As String
    ''' <summary>
    ''' A whole count of checks, kept apart from the decimal amount below.
    ''' </summary>
    Private mRedeemedChecks As Integer
    ''' <summary>
    ''' Decimal keeps money amounts exact, without binary rounding.
    ''' </summary>
    Private mRedeemedAmount As Decimal

#End Region

#Region " Property Accessors "

    Public Property PeerGroupId() As Integer
        Get
            Return mPeerGroupId
        End Get
        Set(ByVal Value As Integer)
            mPeerGroupId = Value
        End Set
    End Property


    Public Property PeerGroupDescription() As String
        Get
            Return mPeerGroupDescription
        End Get
        Set(ByVal Value As String)
            mPeerGroupDescription = Value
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

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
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

    Public Property PhysicalCity() As String
        Get
            Return mPhysicalCity
        End Get
        Set(ByVal Value As String)
            mPhysicalCity = Value
        End Set
    End Property

    Public Property PhysicalStateCode() As String
        Get
            Return mPhysicalStateCode
        End Get
        Set(ByVal Value As String)
            mPhysicalStateCode = Value
        End Set
    End Property

    Public Property PhysicalZipCode() As String
        Get
            Return mPhysicalZipCode
        End Get
        Set(ByVal Value As String)
            mPhysicalZipCode = Value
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

    Public Property RedemptionMonth() As String
        Get
            Return mRedemptionMonth
        End Get
        Set(ByVal Value As String)
            mRedemptionMonth = Value
        End Set
    End Property

    Public Property RedeemedChecks() As Integer
        Get
            Return mRedeemedChecks
        End Get
        Set(ByVal Value As Integer)
            mRedeemedChecks = Value
        End Set
    End Property

    Public Property RedeemedAmount() As Decimal
        Get
            Return mRedeemedAmount
        End Get
        Set(ByVal Value As Decimal)
            mRedeemedAmount = Value
        End Set
    End Property


#End Region

#Region " Constructor "

    Sub New()

        ' Running InitObject here means the mappings are loaded and every field has a value as
        ' soon as the object exists.
        InitObject()

    End Sub

#End Region

#Region " Business Object Implementation "

    Protected Overrides Sub InitObject()
        ' Mappings are assigned first because the next line passes them to FieldValues.Load.
        Me.FieldMappings = VendorRankingListItemMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        ' The private fields are reset separately from FieldValues. Strings become empty rather
        ' than Nothing, so callers can read them without a Nothing check.
        mPeerGroupId = 0
        mPeerGroupDescription = ""
        mVendorName = ""
        mVendorId = ""
        mPhysicalAddress1 = ""
        mPhysicalAddress2 = ""
        mPhysicalCity = ""
        mPhysicalStateCode = ""
        mPhysicalZipCode = ""
        mAgencyId = ""
        mRedemptionMonth = ""
        mRedeemedChecks = 0
        mRedeemedAmount = 0

    End Sub

    ''' <summary>
    ''' Verify is empty, so this row adds no checks of its own.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
