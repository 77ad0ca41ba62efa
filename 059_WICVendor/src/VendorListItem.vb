''' -----------------------------------------------------------------------------
''' Namespace:  WIC.Vendor
''' Class:      VendorListItem
''' -----------------------------------------------------------------------------
''' <summary>
''' The VendorListItem object is used in the VendorList method.
''' </summary>
''' -----------------------------------------------------------------------------
Public Class VendorListItem
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Runs InitObject so that every item made with New starts with its field mappings loaded and
    ''' every backing field set to a non-null default before any property is read.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

    ''' <summary>
    ''' Prepares the item in two steps: first the base-class mapping data, then the private backing
    ''' fields that the public properties actually read and write.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' FieldMappings must be assigned before the next line, because FieldValues.Load is given
        ' this same mapping set.
        FieldMappings = Mapping.VendorListItemMapping.GetMappings
        FieldValues.Load(FieldMappings)
        'Add any post initializations below this line - if you make any changes above this 
        'line they will be lost if the business object source files are regenerated.
        mVendorId = ""
        ' Integer fields start at 0, so a caller cannot tell an id or code that was never set from
        ' one that was set to 0.
        mCorporateParentId = 0
        mPeerGroupCode = 0
        ' String fields start as empty strings rather than Nothing, so a freshly built item can be
        ' compared or concatenated without a null check; assigning Nothing through a setter later
        ' replaces this default.
        mTradeName = ""
        mPhysicalAddress = ""
        mPhysicalCityCode = ""
        mPhysicalCityName = ""
        mPhysicalZipCode = ""
        mCountyCode = ""
        mMunicipality = ""
        mFsAuthorizationNumber = ""
        mCurrentStatus = ""
        mStampNumber = ""
        mName = ""
        mStatus = ""
        ' String.Empty is the same value as the "" used for the other string fields, so StatusCode
        ' follows the same empty-string rule.
        mStatusCode = String.Empty
        mStoreTypeId = 0

        ' The contact, peer group, corporate parent and mailing fields are reset as a separate
        ' group but start from the same defaults as the fields above.
        mEmail = ""
        mFaxNumber = ""
        mPeerGroup = ""
        mCorporateParent = ""
        mPhysicalStateCode = ""
        mMailingAddress = ""
        mMailingCityName = ""
        mMailingZipCode = ""
        mMailingStateCode = ""
    End Sub

    Private mStoreTypeId As Integer
    ''' <summary>
    ''' Like every property in this class, the getter and setter touch only the private field; no
    ''' setter validates, trims or converts the value it is given.
    ''' </summary>
    Public Property StoreTypeId() As Integer
        Get
            Return mStoreTypeId
        End Get
        Set(ByVal Value As Integer)
            mStoreTypeId = Value
        End Set
    End Property

    Private mVendorId As String
    ''' <summary>
    ''' VendorId is a String, unlike the Integer ids in this class, so an unset vendor id reads as
    ''' an empty string rather than 0.
    ''' </summary>
    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Private mCorporateParentId As Integer
    ''' <summary>
    ''' Held apart from the CorporateParent string; nothing in this class keeps the id and the name
    ''' in step, so setting one leaves the other unchanged.
    ''' </summary>
    Public Property CorporateParentId() As Integer
        Get
            Return mCorporateParentId
        End Get
        Set(ByVal Value As Integer)
            mCorporateParentId = Value
        End Set
    End Property

    Private mPeerGroupCode As Integer
    ''' <summary>
    ''' The integer code is stored separately from the PeerGroup text, and setting one does not
    ''' update the other.
    ''' </summary>
    Public Property PeerGroupCode() As Integer
        Get
            Return mPeerGroupCode
        End Get
        Set(ByVal Value As Integer)
            mPeerGroupCode = Value
        End Set
    End Property

    Private mTradeName As String
    Public Property TradeName() As String
        Get
            Return mTradeName
        End Get
        Set(ByVal Value As String)
            mTradeName = Value
        End Set
    End Property

    Private mPhysicalAddress As String
    Public Property PhysicalAddress() As String
        Get
            Return mPhysicalAddress
        End Get
        Set(ByVal Value As String)
            mPhysicalAddress = Value
        End Set
    End Property

    Private mPhysicalCityCode As String
    Public Property PhysicalCityCode() As String
        Get
            Return mPhysicalCityCode
        End Get
        Set(ByVal Value As String)
            mPhysicalCityCode = Value
        End Set
    End Property

    Private mPhysicalCityName As String
    Public Property PhysicalCityName() As String
        Get
            Return mPhysicalCityName
        End Get
        Set(ByVal Value As String)
            mPhysicalCityName = Value
        End Set
    End Property

    Private mPhysicalZipCode As String
    Public Property PhysicalZipCode() As String
        Get
            Return mPhysicalZipCode
        End Get
        Set(ByVal Value As String)
            mPhysicalZipCode = Value
        End Set
    End Property

    Private mCountyCode As String
    Public Property CountyCode() As String
        Get
            Return mCountyCode
        End Get
        Set(ByVal Value As String)
            mCountyCode = Value
        End Set
    End Property

    Private mMunicipality As String
    Public Property Municipality() As String
        Get
            Return mMunicipality
        End Get
        Set(ByVal Value As String)
            mMunicipality = Value
        End Set
    End Property

    Private mFsAuthorizationNumber As String
    Public Property FsAuthorizationNumber() As String
        Get
            Return mFsAuthorizationNumber
        End Get
        Set(ByVal Value As String)
            mFsAuthorizationNumber = Value
        End Set
    End Property

    Private mCurrentStatus As String
    ''' <summary>
    ''' CurrentStatus, Status and StatusCode are three independent strings; this class never derives
    ''' one from another.
    ''' </summary>
    Public Property CurrentStatus() As String
        Get
            Return mCurrentStatus
        End Get
        Set(ByVal Value As String)
            mCurrentStatus = Value
        End Set
    End Property

    Private mStampNumber As String
    Public Property StampNumber() As String
        Get
            Return mStampNumber
        End Get
        Set(ByVal Value As String)
            mStampNumber = Value
        End Set
    End Property

    Private mName As String
    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property

    Private mStatus As String
    Public Property Status() As String
        Get
            Return mStatus
        End Get
        Set(ByVal Value As String)
            mStatus = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets Vendor Status Code
    ''' </summary>
    ''' <value>String</value>
    Private mStatusCode As String
    Public Property StatusCode() As String
        Get
            Return mStatusCode
        End Get
        Set(ByVal value As String)
            mStatusCode = value
        End Set
    End Property

    Private mEmail As String
    Public Property Email() As String
        Get
            Return mEmail
        End Get
        Set(ByVal Value As String)
            mEmail = Value
        End Set
    End Property

    Private mFaxNumber As String
    Public Property FaxNumber() As String
        Get
            Return mFaxNumber
        End Get
        Set(ByVal Value As String)
            mFaxNumber = Value
        End Set
    End Property

    Private mPeerGroup As String
    Public Property PeerGroup() As String
        Get
            Return mPeerGroup
        End Get
        Set(ByVal Value As String)
            mPeerGroup = Value
        End Set
    End Property

    Private mCorporateParent As String
    Public Property CorporateParent() As String
        Get
            Return mCorporateParent
        End Get
        Set(ByVal Value As String)
            mCorporateParent = Value
        End Set
    End Property

    Private mPhysicalStateCode As String
    ''' <summary>
    ''' The physical state code sits with the other physical address fields, which are kept beside
    ''' the mailing fields; no code here copies one address set into the other.
    ''' </summary>
    Public Property PhysicalStateCode() As String
        Get
            Return mPhysicalStateCode
        End Get
        Set(ByVal Value As String)
            mPhysicalStateCode = Value
        End Set
    End Property

    Private mMailingAddress As String
    Public Property MailingAddress() As String
        Get
            Return mMailingAddress
        End Get
        Set(ByVal Value As String)
            mMailingAddress = Value
        End Set
    End Property

    Private mMailingCityName As String
    Public Property MailingCityName() As String
        Get
            Return mMailingCityName
        End Get
        Set(ByVal Value As String)
            mMailingCityName = Value
        End Set
    End Property

    Private mMailingZipCode As String
    Public Property MailingZipCode() As String
        Get
            Return mMailingZipCode
        End Get
        Set(ByVal Value As String)
            mMailingZipCode = Value
        End Set
    End Property

    Private mMailingStateCode As String
    ''' <summary>
    ''' The mailing fields are initialised in InitObject like the rest, so all four read as empty
    ''' strings until they are assigned.
    ''' </summary>
    Public Property MailingStateCode() As String
        Get
            Return mMailingStateCode
        End Get
        Set(ByVal Value As String)
            mMailingStateCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Verify is overridden with an empty body, so calling it on this item performs no checks and
    ''' leaves every field as it is.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub
End Class
