' TerminationNoticeListItem carries, as flat fields, what one termination notice shows. These are
' the participant's name, ids, demographics, mailing address and telephone, the termination reason
' and date, the agency's address, the fair hearing officer's name and telephone, and a letter
' date. Every property stores and returns its value unchanged, with no trimming or checks, and
' Verify adds nothing. InitObject binds TerminationNoticeMapping, loads FieldValues, and resets
' the fields; the constructor does not call it.
Imports System
Imports WIC.Common
Imports WIC.Participant.Mapping

Public Class TerminationNoticeListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Attributes "

    Private mFirstName As String
    Private mLastName As String
    Private mMiddleInitial As String
    Private mStateWicId As String
    Private mGender As String
    Private mRaceEthnicity As String
    ''' <summary>
    ''' The mailing address is kept as four separate strings, address, city, state and zip, and this
    ''' class builds no combined form of them.
    ''' </summary>
    Private mMailAddress As String
    Private mMailCity As String
    Private mMailState As String
    Private mMailZip As String
    Private mTelephone As String
    Private mTerminationReason As String
    ''' <summary>
    ''' The certification id is an Integer here, whereas SignatureListItem keeps its certification
    ''' id as a String, so values moved between the two need converting.
    ''' </summary>
    Private mCertificationId As Integer
    ''' <summary>
    ''' InitObject never assigns this field; on a new object it holds Date.MinValue, the default for
    ''' a Date.
    ''' </summary>
    Private mTerminationDate As Date
    ''' <summary>
    ''' The fair hearing officer name and telephone are plain strings, filled independently of each
    ''' other.
    ''' </summary>
    Private mFairHearingOfficerName As String
    Private mAgencyName As String
    Private mAgencyAddress As String
    Private mAgencyCity As String
    Private mAgencyState As String
    Private mAgencyZipCode As String
    ''' <summary>
    ''' HouseholdId is a String, unlike the Integer CertificationId.
    ''' </summary>
    Private mHouseholdId As String
    Private mFairHearingOfficerTelephone As String
    ''' <summary>
    ''' This is the only field InitObject sets to a real value rather than an empty one: today's
    ''' date.
    ''' </summary>
    Private mLetterDate As Date

#End Region

#Region " Public Properties "

    ''' <summary>
    '''   First name of participant.
    ''' </summary>
    ''' <value>String</value>
    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            ' The setters keep Nothing as Nothing; only InitObject guarantees empty strings.
            mFirstName = Value
        End Set
    End Property

    ''' <summary>
    '''   Last name of participant.
    ''' </summary>
    ''' <value>String</value>
    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property

    ''' <summary>
    '''   Middle initial of participant.
    ''' </summary>
    ''' <value>String</value>
    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get
        Set(ByVal Value As String)
            mMiddleInitial = Value
        End Set
    End Property

    ''' <summary>
    '''   State WIC ID of participant.
    ''' </summary>
    ''' <value>String</value>
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    ''' <summary>
    '''   Gender of participant.
    ''' </summary>
    ''' <value>String</value>
    Public Property Gender() As String
        Get
            Return mGender
        End Get
        Set(ByVal Value As String)
            mGender = Value
        End Set
    End Property

    ''' <summary>
    '''   Race/Ethnicity of participant.
    ''' </summary>
    ''' <value>String</value>
    Public Property RaceEthnicity() As String
        Get
            Return mRaceEthnicity
        End Get
        Set(ByVal Value As String)
            mRaceEthnicity = Value
        End Set
    End Property

    ''' <summary>
    '''   Mail address of participant.
    ''' </summary>
    ''' <value>String</value>
    Public Property MailAddress() As String
        Get
            Return mMailAddress
        End Get
        Set(ByVal Value As String)
            mMailAddress = Value
        End Set
    End Property

    ''' <summary>
    '''   Mail city of participant.
    ''' </summary>
    ''' <value>String</value>
    Public Property MailCity() As String
        Get
            Return mMailCity
        End Get
        Set(ByVal Value As String)
            mMailCity = Value
        End Set
    End Property

    ''' <summary>
    '''   Mail state of participant.
    ''' </summary>
    ''' <value>String</value>
    Public Property MailState() As String
        Get
            Return mMailState
        End Get
        Set(ByVal Value As String)
            mMailState = Value
        End Set
    End Property

    ''' <summary>
    '''   Mail zip of participant.
    ''' </summary>
    ''' <value>String</value>
    Public Property MailZip() As String
        Get
            Return mMailZip
        End Get
        Set(ByVal Value As String)
            mMailZip = Value
        End Set
    End Property

    ''' <summary>
    '''   Telephone number of participant.
    ''' </summary>
    ''' <value>String</value>
    Public Property Telephone() As String
        Get
            Return mTelephone
        End Get
        Set(ByVal Value As String)
            mTelephone = Value
        End Set
    End Property

    ''' <summary>
    '''   Termination reason of participant.
    ''' </summary>
    ''' <value>String</value>
    Public Property TerminationReason() As String
        Get
            Return mTerminationReason
        End Get
        Set(ByVal Value As String)
            mTerminationReason = Value
        End Set
    End Property

    ''' <summary>
    '''   Certification id of participant.
    ''' </summary>
    ''' <value>Integer</value>
    Public Property CertificationId() As Integer
        Get
            Return mCertificationId
        End Get
        Set(ByVal Value As Integer)
            ' Any Integer is accepted, including 0 and negatives, since nothing checks the value.
            mCertificationId = Value
        End Set
    End Property
    ''' <summary>
    '''   TerminationDate.
    ''' </summary>
    ''' <value>Date</value>
    Public Property TerminationDate() As Date
        Get
            Return mTerminationDate
        End Get
        Set(ByVal Value As Date)
            ' No check relates this date to LetterDate or to any other field.
            mTerminationDate = Value
        End Set
    End Property

    ''' <summary>
    '''   FairHearingOfficerName.
    ''' </summary>
    ''' <value>String</value>
    Public Property FairHearingOfficerName() As String
        Get
            Return mFairHearingOfficerName
        End Get
        Set(ByVal Value As String)
            mFairHearingOfficerName = Value
        End Set
    End Property

    ''' <summary>
    '''   Agency Name.
    ''' </summary>
    ''' <value>String</value>
    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value
        End Set
    End Property

    ''' <summary>
    '''   AgencyAddress.
    ''' </summary>
    ''' <value>String</value>
    Public Property AgencyAddress() As String
        Get
            Return mAgencyAddress
        End Get
        Set(ByVal Value As String)
            mAgencyAddress = Value
        End Set
    End Property

    ''' <summary>
    '''   AgencyCity.
    ''' </summary>
    ''' <value>String</value>
    Public Property AgencyCity() As String
        Get
            Return mAgencyCity
        End Get
        Set(ByVal Value As String)
            mAgencyCity = Value
        End Set
    End Property

    ''' <summary>
    '''   AgencyState.
    ''' </summary>
    ''' <value>String</value>
    Public Property AgencyState() As String
        Get
            Return mAgencyState
        End Get
        Set(ByVal Value As String)
            mAgencyState = Value
        End Set
    End Property

    ''' <summary>
    '''   AgencyZipCode.
    ''' </summary>
    ''' <value>String</value>
    Public Property AgencyZipCode() As String
        Get
            Return mAgencyZipCode
        End Get
        Set(ByVal Value As String)
            mAgencyZipCode = Value
        End Set
    End Property

    ''' <summary>
    '''   FairHearingOfficerTelephone.
    ''' </summary>
    ''' <value>String</value>
    Public Property FairHearingOfficerTelephone() As String
        Get
            Return mFairHearingOfficerTelephone
        End Get
        Set(ByVal Value As String)
            mFairHearingOfficerTelephone = Value
        End Set
    End Property

    ''' <summary>
    '''   Household id of participant.
    ''' </summary>
    ''' <value>String</value>
    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal Value As String)
            mHouseholdId = Value
        End Set
    End Property

    ''' <summary>
    '''   Letter Date.
    ''' </summary>
    ''' <value>Date</value>
    Public Property LetterDate() As Date
        Get
            Return mLetterDate
        End Get
        Set(ByVal Value As Date)
            mLetterDate = Value
        End Set
    End Property


#End Region

#Region " Public Methods "

    ''' <summary>
    ''' The constructor is empty. Until InitObject runs, every String field is Nothing,
    ''' CertificationId is 0, and both dates are Date.MinValue.
    ''' </summary>
    Public Sub New()

    End Sub

#End Region

#Region " Implementation of abstract members of base class "

    ''' <summary>
    ''' Initializes business object to 
    ''' default values.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Mappings are assigned before FieldValues.Load because Load reads FieldMappings.
        FieldMappings = TerminationNoticeMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)
        ' Only strings and LetterDate are reset. mCertificationId and mTerminationDate are not
        ' assigned, so calling InitObject again leaves them as they were.
        mFirstName = ""
        mLastName = ""
        mMiddleInitial = ""
        mStateWicId = ""
        mGender = ""
        mRaceEthnicity = ""
        mMailAddress = ""
        mMailCity = ""
        mMailState = ""
        mMailZip = ""
        mTelephone = ""
        mTerminationReason = ""
        ' The officer and agency strings are reset to "" like the participant strings, so string
        ' operations on them after InitObject never meet Nothing.
        mFairHearingOfficerName = ""
        mAgencyName = ""
        mAgencyAddress = ""
        mAgencyCity = ""
        mAgencyState = ""
        mAgencyZipCode = ""
        mFairHearingOfficerTelephone = ""
        mHouseholdId = ""
        ' Today is formatted as a short date string in the current culture and parsed back by
        ' CDate in that same culture, giving today's date with a midnight time.
        mLetterDate = CDate(Today.ToShortDateString())
    End Sub

    ''' <summary>
    ''' Overrides of the DRALENIA version.
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
