Option Strict On
Imports DRALENIA.BPDS
Imports DataRow = System.Data.DataRow
Imports DRALENIA.BPDS.DataAccess

''' <summary>
'''     This class represents the properties and methods of
'''     the StateRegistrationListItem.
''' </summary>
Public Class StateRegistrationListItem
    Inherits VendorAddressReportListItem

#Region " Class Member Declarations   "

    ''' <summary>
    ''' These columns are added on top of the address columns inherited from
    ''' VendorAddressReportListItem.
    ''' </summary>
    Private mAgencyId As String
    ''' <summary>
    ''' Starts as False, so a row counts as not primary until something sets the flag.
    ''' </summary>
    Private mIsPrimaryAgency As Boolean
    Private mVendorStatus As String

    ''' <summary>
    ''' The code and its description are held separately; nothing here keeps them in step when one
    ''' is changed.
    ''' </summary>
    Private mPeerGroupCode As String
    Private mPeerGroup As String

    ''' <summary>
    ''' Both dates read as Date.MinValue until set. Nothing here requires TerminationDate to follow
    ''' EnrollmentDate.
    ''' </summary>
    Private mEnrollmentDate As Date
    Private mTerminationDate As Date
    ''' <summary>
    ''' The reason code and description are set independently, like the peer group pair, and may
    ''' disagree.
    ''' </summary>
    Private mTerminationReasonCode As String
    Private mTerminationReasonDesc As String

#End Region

#Region " Property Access Methods   "

    ''' <summary>	
    '''     Gets or sets Agency Id
    ''' </summary>   
    Public Property AgencyId() As String

        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Is Primary Agency
    ''' </summary>   
    Public Property IsPrimaryAgency() As Boolean

        Get
            Return mIsPrimaryAgency
        End Get
        Set(ByVal Value As Boolean)
            mIsPrimaryAgency = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Vendor Status
    ''' </summary>   
    Public Property VendorStatus() As String

        Get
            Return mVendorStatus
        End Get
        Set(ByVal Value As String)
            mVendorStatus = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets PeerGroupCode
    ''' </summary>   
    Public Property PeerGroupCode() As String
        Get
            Return mPeerGroupCode
        End Get
        Set(ByVal Value As String)
            mPeerGroupCode = Value
        End Set
    End Property

    ''' <summary>	
    '''     Gets or sets PeerGroup
    ''' </summary>   
    Public Property PeerGroup() As String
        Get
            Return mPeerGroup
        End Get
        Set(ByVal Value As String)
            mPeerGroup = Value
        End Set
    End Property

    ''' <summary>	
    '''     Gets or sets Enrollment Date
    ''' </summary>   
    Public Property EnrollmentDate() As Date

        Get
            Return mEnrollmentDate
        End Get
        Set(ByVal Value As Date)
            mEnrollmentDate = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Termination Date
    ''' </summary>   
    Public Property TerminationDate() As Date

        Get
            Return mTerminationDate
        End Get
        Set(ByVal Value As Date)
            mTerminationDate = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Termination Reason Code
    ''' </summary>   
    Public Property TerminationReasonCode() As String

        Get
            Return mTerminationReasonCode
        End Get
        Set(ByVal Value As String)
            mTerminationReasonCode = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Termination Reason Desc
    ''' </summary>   
    Public Property TerminationReasonDesc() As String

        Get
            Return mTerminationReasonDesc
        End Get
        Set(ByVal Value As String)
            mTerminationReasonDesc = Value
        End Set

    End Property

#End Region

#Region " Class initialization Methods"

    ''' <summary>
    '''     Initializes local members of the class.
    ''' </summary>
    ''' <remarks>
    '''     Object members should be loaded from FieldValues object when
    '''     loaded from a data reader or specific field. Collections should
    '''     be loaded and initialized here.
    ''' </remarks>
    Protected Overrides Sub InitObject()

        ' Assign the mappings before Load, since Load is passed MyBase.FieldMappings. Swapping the
        ' lines loads against the base class's mappings.
        MyBase.FieldMappings = WIC.Vendor.Mapping.StateRegistrationListItemMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)

        'Set object members to default values.
        mAgencyId = "" 'Assign the value as needed.
        mIsPrimaryAgency = False 'Assign the value as needed.
        mVendorStatus = "" 'Assign the value as needed.

        mPeerGroupCode = ""
        mPeerGroup = ""

        ' Nothing on a Date stores Date.MinValue; compare with Date.MinValue to detect a missing
        ' enrollment or termination date.
        mEnrollmentDate = Nothing 'Assign the value as needed.
        mTerminationDate = Nothing 'Assign the value as needed.
        mTerminationReasonCode = "" 'Assign the value as needed.
        mTerminationReasonDesc = "" 'Assign the value as needed.

    End Sub

#End Region

End Class

''' <summary>
'''     This class represents a collection of StateRegistrationListItem objects.
''' </summary>
Public Class StateRegistrationListItems
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As StateRegistrationListItem
        Get
            ' CType throws InvalidCastException if the item at that index is not a
            ' StateRegistrationListItem.
            Return CType(MyBase.Item(index), StateRegistrationListItem)
        End Get
        Set(ByVal Value As StateRegistrationListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
