''' <summary>
''' Holds one participant's name and household address as plain strings for a certification-due
''' label, built on WaitingListBase. Each property reads and writes its own backing field with no
''' checks. InitObject gives the eight backed fields an empty string, so none of them reads Nothing
''' before a caller sets it.
''' </summary>
Public Class CertificationDueDetailLabelItem
    Inherits WaitingListBase


#Region " Fields "

    Private mMemberName As String
    Private mHouseholdAddress As String
    Private mHouseholdCity As String
    Private mHouseholdState As String
    Private mFirstName As String
    Private mLastName As String
    Private mMiddleName As String
    Private mHouseholdZip As String
    Private mParticipantID As String
#End Region

#Region " Properties "

    ''' <summary>
    ''' ParticipantID stores the value exactly as given, as every property here does, so Nothing,
    ''' blank or over-long text passes through unchanged.
    ''' </summary>
    Public Property ParticipantID() As String
        Get
            Return mParticipantID
        End Get
        Set(ByVal Value As String)
            mParticipantID = Value
        End Set
    End Property

    Public Property MiddleName() As String
        Get
            Return mMiddleName
        End Get
        Set(ByVal Value As String)
            mMiddleName = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property

    Public Property HouseHoldAddress() As String
        Get
            Return mHouseholdAddress
        End Get
        Set(ByVal Value As String)
            mHouseholdAddress = Value
        End Set
    End Property

    Public Property HouseHoldCity() As String
        Get
            Return mHouseholdCity
        End Get
        Set(ByVal Value As String)
            mHouseholdCity = Value
        End Set
    End Property

    Public Property HouseholdState() As String
        Get
            Return mHouseholdState
        End Get
        Set(ByVal Value As String)
            mHouseholdState = Value
        End Set
    End Property
    Public Property HouseholdZip() As String
        Get
            Return mHouseholdZip
        End Get
        Set(ByVal Value As String)
            mHouseholdZip = Value
        End Set
    End Property

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Calls the WaitingListBase constructor and adds nothing of its own; the field defaults are
    ''' set in InitObject, not here.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region " Public Overridable Methods "

    ''' <summary>
    ''' Sets each property-backed field to String.Empty. After this runs, reading any property gives
    ''' an empty string, never Nothing, until a caller assigns one.
    ''' </summary>
    Protected Overrides Sub InitObject()
        mParticipantID = String.Empty
        mMiddleName = String.Empty
        mFirstName = String.Empty
        mLastName = String.Empty
        mHouseholdAddress = String.Empty
        mHouseholdCity = String.Empty
        mHouseholdState = String.Empty
        mHouseholdZip = String.Empty
    End Sub

#End Region

End Class
