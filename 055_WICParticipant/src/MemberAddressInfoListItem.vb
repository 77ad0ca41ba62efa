' Holds one record's identifiers, name parts, mailing address and telephone as string properties
' on a BusinessObject. InitObject first gives the mappings from MemberAddressInfoListItemMapping
' to FieldValues, then resets the private fields. Each property reads or writes its field
' directly, and Verify adds nothing, so callers alone decide what values are acceptable.
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping

Public Class MemberAddressInfoListItem
    Inherits BusinessObject

#Region "Declaration"
    ''' <summary>
    ''' All string fields start as String.Empty once InitObject has run. The setters store
    ''' whatever they are given, including Nothing.
    ''' </summary>
    Private mAgencyId As String
    Private mClinicId As String
    Private mHouseholdId As String
    Private mStateWicId As String
    Private mFirstName As String
    Private mMiddleInitial As String
    Private mLastName As String
    Private mMemberName As String
    Private mMailAddress As String
    Private mMailCity As String
    Private mMailState As String
    Private mMailZip As String
    Private mTelephone As String
#End Region

#Region "Property"
    ''' <summary>
    ''' Each property below reads and writes its backing field directly, so a value assigned after
    ''' InitObject replaces the empty-string default with no trimming, case change or length check.
    ''' </summary>
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal value As String)
            mAgencyId = value
        End Set
    End Property

    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal value As String)
            mClinicId = value
        End Set
    End Property

    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal value As String)
            mHouseholdId = value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal value As String)
            mFirstName = value
        End Set
    End Property
    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get
        Set(ByVal value As String)
            mMiddleInitial = value
        End Set
    End Property
    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal value As String)
            mLastName = value
        End Set
    End Property
    ''' <summary>
    ''' MemberName is held separately from FirstName, MiddleInitial and LastName. Nothing here
    ''' keeps them in agreement.
    ''' </summary>
    Public Property MemberName() As String
        Get
            Return mMemberName
        End Get
        Set(ByVal value As String)
            mMemberName = value
        End Set
    End Property
    Public Property MailAddress() As String
        Get
            Return mMailAddress
        End Get
        Set(ByVal value As String)
            mMailAddress = value
        End Set
    End Property
    Public Property MailCity() As String
        Get
            Return mMailCity
        End Get
        Set(ByVal value As String)
            mMailCity = value
        End Set
    End Property

    Public Property MailState() As String
        Get
            Return mMailState
        End Get
        Set(ByVal value As String)
            mMailState = value
        End Set
    End Property

    Public Property MailZip() As String
        Get
            Return mMailZip
        End Get
        Set(ByVal value As String)
            mMailZip = value
        End Set
    End Property

    ''' <summary>
    ''' Telephone is stored exactly as set, with no formatting applied in this class.
    ''' </summary>
    Public Property Telephone() As String
        Get
            Return mTelephone
        End Get
        Set(ByVal value As String)
            mTelephone = value
        End Set
    End Property

#End Region

#Region "Constructor"

    ''' <summary>
    ''' This only calls the BusinessObject constructor. Until InitObject runs, each String field
    ''' here holds Nothing, the language default, rather than an empty string.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
#End Region

#Region "base method override"
    ''' <summary>
    ''' Sets up the mappings first and then clears all thirteen string fields. Calling it again on
    ''' an object already in use discards every value set through the properties.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' The mappings must be assigned before FieldValues.Load, which reads them.
        FieldMappings = MemberAddressInfoListItemMapping.GetMappings()
        ' Load gets the same mapping set that was just stored in FieldMappings, so both refer to
        ' one set of mappings.
        FieldValues.Load(FieldMappings)
        ' These resets run after the mappings are loaded. FieldValues is a separate store from
        ' these private fields, and nothing in this class copies values between them.
        mAgencyId = String.Empty
        mClinicId = String.Empty
        mHouseholdId = String.Empty
        mStateWicId = String.Empty
        mFirstName = String.Empty
        mMiddleInitial = String.Empty
        mLastName = String.Empty
        mMemberName = String.Empty
        mMailAddress = String.Empty
        mMailCity = String.Empty
        mMailState = String.Empty
        mMailZip = String.Empty
        mTelephone = String.Empty
    End Sub
    ''' <summary>
    ''' No validation rules are applied to an address list item.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region
End Class
