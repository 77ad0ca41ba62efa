' Carries one row of a member list. The row holds member, household, agency and clinic ids, the
' member's name both whole and split into first and last, WIC status, gender and birth date. It
' also holds issuance and follow-up settings, mailing address parts, an on-premises timestamp and
' a description. InitObject ties the object to MemberListItemMapping and loads field values from
' it, then sets every string to empty and both dates to Date.MinValue. Each property reads or
' writes its own field directly, so nothing keeps MemberName in step with MemberFirstName and
' MemberLastName.
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping

''' <summary>
''' The properties to a member selected from list of members
''' </summary>
Public Class MemberListItem
    Inherits BusinessObject

#Region "Declaration"
    Private _stateWicId As String
    Private _householdId As String
    Private _agencyId As String
    Private _clinicId As String
    Private _memberName As String
    Private _wicStatus As String
    Private _gender As String
    ''' <summary>
    ''' This is a plain Date, not a nullable one, so an unknown birth date can only appear as
    ''' Date.MinValue.
    ''' </summary>
    Private _dateOfBirth As Date
    Private _issuanceFrequency As String
    Private _followupFrequency As String
    Private _followupMethod As String
    Private _mailAddress As String
    ''' <summary>
    ''' The mailing address parts are separate strings, and no formatting or validation is applied
    ''' to the state code or zip code.
    ''' </summary>
    Private _mailStateCode As String
    Private _mailCity As String
    Private _mailZipCode As String
    Private _memberFirstName As String
    Private _memberLastName As String
    Private _onPremisesDTTM As Date
    Private _description As String

#End Region

#Region "Property"

    Public Property StateWicId() As String
        Get
            Return _stateWicId
        End Get
        Set(ByVal value As String)
            _stateWicId = value
        End Set
    End Property

    Public Property HouseholdId() As String
        Get
            Return _householdId
        End Get
        Set(ByVal value As String)
            _householdId = value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return _agencyId
        End Get
        Set(ByVal value As String)
            _agencyId = value
        End Set
    End Property

    Public Property ClinicId() As String
        Get
            Return _clinicId
        End Get
        Set(ByVal value As String)
            _clinicId = value
        End Set
    End Property

    Public Property MemberName() As String
        Get
            Return _memberName
        End Get
        Set(ByVal value As String)
            _memberName = value
        End Set
    End Property

    Public Property WicStatus() As String
        Get
            Return _wicStatus
        End Get
        Set(ByVal value As String)
            _wicStatus = value
        End Set
    End Property

    Public Property Gender() As String
        Get
            Return _gender
        End Get
        Set(ByVal value As String)
            _gender = value
        End Set
    End Property

    Public Property DateOfBirth() As Date
        Get
            Return _dateOfBirth
        End Get
        Set(ByVal value As Date)
            _dateOfBirth = value
        End Set
    End Property

    Public Property IssuanceFrequency() As String
        Get
            Return _issuanceFrequency
        End Get
        Set(ByVal value As String)
            _issuanceFrequency = value
        End Set
    End Property

    Public Property FollowupFrequency() As String
        Get
            Return _followupFrequency
        End Get
        Set(ByVal value As String)
            _followupFrequency = value
        End Set
    End Property

    Public Property FollowupMethod() As String
        Get
            Return _followupMethod
        End Get
        Set(ByVal value As String)
            _followupMethod = value
        End Set
    End Property

    Public Property MailAddress() As String
        Get
            Return _mailAddress
        End Get
        Set(ByVal value As String)
            _mailAddress = value
        End Set
    End Property

    Public Property MailStateCode() As String
        Get
            Return _mailStateCode
        End Get
        Set(ByVal value As String)
            _mailStateCode = value
        End Set
    End Property

    Public Property MailCity() As String
        Get
            Return _mailCity
        End Get
        Set(ByVal value As String)
            _mailCity = value
        End Set
    End Property

    Public Property MailZipCode() As String
        Get
            Return _mailZipCode
        End Get
        Set(ByVal value As String)
            _mailZipCode = value
        End Set
    End Property

    Public Property MemberFirstName() As String
        Get
            Return _memberFirstName
        End Get
        Set(ByVal value As String)
            _memberFirstName = value
        End Set
    End Property

    Public Property MemberLastName() As String
        Get
            Return _memberLastName
        End Get
        Set(ByVal value As String)
            _memberLastName = value
        End Set
    End Property

    ''' <summary>
    ''' Returns Date.MinValue while unset, since the field is a non-nullable Date.
    ''' </summary>
    Public Property OnPremisesDTTM() As Date
        Get
            Return _onPremisesDTTM
        End Get
        Set(ByVal value As Date)
            _onPremisesDTTM = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            _description = value
        End Set
    End Property

#End Region

#Region " Constructor "
    ''' <summary>
    ''' The starting values come from InitObject, not from this constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region " Private Member Methods "
#End Region

#Region " Base Method Overrides "
#End Region

    Protected Overrides Sub InitObject()
        ' GetMappings is called without parentheses, which Visual Basic allows for a method with
        ' no arguments. The mappings are assigned before FieldValues.Load so that Load receives
        ' them.
        FieldMappings = MemberListItemMapping.GetMappings
        FieldValues.Load(FieldMappings)
        ' Strings are reset to empty rather than left as Nothing, so members such as Length can be
        ' used on them without a null check once InitObject has run.
        Me._stateWicId = ""
        Me._householdId = ""
        Me._agencyId = ""
        Me._clinicId = ""
        Me._memberName = ""
        Me._wicStatus = ""
        Me._gender = ""
        ' New Date and Nothing both give Date.MinValue, so _dateOfBirth and _onPremisesDTTM start
        ' with the same unset value despite the different spelling.
        Me._dateOfBirth = New Date
        Me._issuanceFrequency = ""
        Me._followupFrequency = ""
        Me._followupMethod = ""
        Me._mailAddress = ""
        Me._mailStateCode = ""
        Me._mailCity = ""
        Me._mailZipCode = ""
        Me._memberFirstName = ""
        Me._memberLastName = ""
        Me._onPremisesDTTM = Nothing
        Me._description = ""

    End Sub

    ''' <summary>
    ''' Verify adds no checks, so nothing here rejects an empty StateWicId or an unset birth date.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class
