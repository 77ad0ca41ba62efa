Imports DRALENIA.BPDS.Base

''' <summary>
''' Business object for the WaitingListActivationListItems aggregate 
''' </summary>
''' <remarks>
''' This class is used as the item in the WaitingListActivationListItems collection. 
''' There are two significant differences between it and the other WIC.Participant data classes which implement a one to many relationship.
''' Unlike other classes (e.g. ParticipantAddress) which have only members for fields in the underlying table, 
''' this class has some added members which are not in the underlying table.
''' Unlike other collection classes, this class's fields are not populated automatically by an instance of BusinessObjectDAL.
''' This is because fields which are unique to this class are not in the underlying table.
''' Other fields are already set for instances of this class
''' </remarks>
Public Class WaitingListActivationListItem
    Inherits WaitingListBase

#Region " Class Member Declarations "

    ''' <summary>
    ''' Nothing fills these name, address and agency fields from the database. They stay as the
    ''' empty strings set in InitObject until the caller assigns them.
    ''' </summary>
    Private mFirstName As String
    Private mMiddleInitial As String
    Private mHouseholdAddress As String
    Private mLastName As String
    Private mHouseholdCity As String
    Private mHouseholdState As String
    Private mAgencyName As String
    Private mHouseholdZip As String
    Private mAgencyAddress As String
    Private mAgencyCity As String
    Private mAgencyTelephone As String
    Private mAgencyZip As String
    ''' <summary>
    ''' Stays Date.MinValue until assigned, because no column feeds it.
    ''' </summary>
    Private mActivationDate As Date
    ''' <summary>
    ''' Not reset in InitObject, so it is Nothing, not "", until assigned. Callers must handle
    ''' Nothing.
    ''' </summary>
    Private mLanguagePreferenceCode As String
#End Region

#Region "New Properties"
    ''' <summary>
    ''' Activation Date for the listed waiting list participant
    ''' </summary>
    ''' <remarks>Does not correspond to a database field</remarks>
    Public Property ActivationDate() As Date
        Get
            Return mActivationDate
        End Get
        Set(ByVal Value As Date)
            mActivationDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Member's first name
    ''' </summary>
    ''' <remarks>Does not correspond to a database field</remarks>
    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property

    ''' <summary>
    ''' Member's Middle Initial
    ''' </summary>
    ''' <remarks>Does not correspond to a database field</remarks>
    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get
        Set(ByVal Value As String)
            mMiddleInitial = Value
        End Set
    End Property

    ''' <summary>
    ''' Member's household Address
    ''' </summary>
    ''' <remarks>Does not correspond to a database field</remarks>
    Public Property HouseholdAddress() As String
        Get
            Return mHouseholdAddress
        End Get
        Set(ByVal Value As String)
            mHouseholdAddress = Value
        End Set
    End Property

    ''' <summary>
    ''' Member's last name
    ''' </summary>
    ''' <remarks>Does not correspond to a database field</remarks>
    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property

    ''' <summary>
    ''' Member's household city
    ''' </summary>
    ''' <remarks>Does not correspond to a database field</remarks>
    Public Property HouseholdCity() As String
        Get
            Return mHouseholdCity
        End Get
        Set(ByVal Value As String)
            mHouseholdCity = Value
        End Set
    End Property

    ''' <summary>
    ''' Member's household state
    ''' </summary>
    ''' <remarks>Does not correspond to a database field</remarks>
    Public Property HouseholdState() As String
        Get
            Return mHouseholdState
        End Get
        Set(ByVal Value As String)
            mHouseholdState = Value
        End Set
    End Property

    ''' <summary>
    ''' Member's agency name
    ''' </summary>
    ''' <remarks>Does not correspond to a database field</remarks>
    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value
        End Set
    End Property

    ''' <summary>
    ''' Member's household zip code
    ''' </summary>
    ''' <remarks>Does not correspond to a database field</remarks>
    Public Property HouseholdZip() As String
        Get
            Return mHouseholdZip
        End Get
        Set(ByVal Value As String)
            mHouseholdZip = Value
        End Set
    End Property

    ''' <summary>
    ''' Member's agency address
    ''' </summary>
    ''' <remarks>Does not correspond to a database field</remarks>
    Public Property AgencyAddress() As String
        Get
            Return mAgencyAddress
        End Get
        Set(ByVal Value As String)
            mAgencyAddress = Value
        End Set
    End Property

    ''' <summary>
    ''' Member's agency city
    ''' </summary>
    ''' <remarks>Does not correspond to a database field</remarks>
    Public Property AgencyCity() As String
        Get
            Return mAgencyCity
        End Get
        Set(ByVal Value As String)
            mAgencyCity = Value
        End Set
    End Property

    ''' <summary>
    ''' Member's agency phone number
    ''' </summary>
    ''' <remarks>Does not correspond to a database field</remarks>
    Public Property AgencyTelephone() As String
        Get
            Return mAgencyTelephone
        End Get
        Set(ByVal Value As String)
            mAgencyTelephone = Value
        End Set
    End Property

    ''' <summary>
    ''' Member's agency zip code
    ''' </summary>
    ''' <remarks>Does not correspond to a database field</remarks>
    Public Property AgencyZip() As String
        Get
            Return mAgencyZip
        End Get
        Set(ByVal Value As String)
            mAgencyZip = Value
        End Set
    End Property

    ''' <summary>
    ''' Member's language preference code
    ''' </summary>
    ''' <remarks>Does not correspond to a database field</remarks>
    Public Property LanguagePreferenceCode() As String
        Get
            Return mLanguagePreferenceCode
        End Get
        Set(ByVal Value As String)
            mLanguagePreferenceCode = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Does no work itself; the mapping and defaults come from InitObject.
    ''' </summary>
    Public Sub New()

    End Sub

    Protected Overrides Sub InitObject()
        ' The mapping is assigned before Load, which reads Me.FieldMappings.
        MyBase.FieldMappings = Mapping.WaitingListActivationListItemMapping.GetMappings
        FieldValues.Load(Me.FieldMappings)
        ' Of the inherited fields, only StateWicId and IsActivationNoticeQueued are reset
        ' here. AddedDate, Priority and the other flags keep their type defaults or loaded
        ' values.
        mStateWicId = ""
        mFirstName = ""
        mMiddleInitial = ""
        mHouseholdAddress = ""
        mLastName = ""
        mHouseholdCity = ""
        mHouseholdState = ""
        mAgencyName = ""
        mHouseholdZip = ""
        mAgencyAddress = ""
        mAgencyCity = ""
        mAgencyTelephone = ""
        mAgencyZip = ""
        ' Date.MinValue marks "no activation date yet".
        mActivationDate = Nothing
        ' A new item starts as not queued for an activation notice.
        mIsActivationNoticeQueued = False
    End Sub

    Public Overrides Sub Verify()

    End Sub
End Class
