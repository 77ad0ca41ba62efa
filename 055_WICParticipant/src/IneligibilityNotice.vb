' Holds the data printed on or queued for an ineligibility notice. That covers participant name
' and mailing details, the income and household figures behind the decision, and the fair-hearing
' officer and agency contact. It also covers InfoPoint fields for a queued notice.
' IneligibilityNotice only stores values. InitObject binds it to IneligibilityNoticeMapping, loads
' field values and resets every field to an empty string, zero or an empty date.
' IneligibilityNotices is a typed list of these notices.
Imports DRALENIA
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping

#Region " IneligibilityNotice "
''' <summary>
''' Every property is a plain get/set over its field, so values come back exactly as set, with no
''' trimming, formatting or validation.
''' </summary>
Public Class IneligibilityNotice
    Inherits BPDS.BusinessObject

#Region " Properties "

#Region " Participant properties "

    ''' <summary>
    ''' The participant name parts are kept separately. MiddleInitial is a full string, so nothing
    ''' limits it to one character.
    ''' </summary>
    Private mFirstName As String
    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property

    Private mLastName As String
    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property

    Private mMiddleInitial As String
    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get
        Set(ByVal Value As String)
            mMiddleInitial = Value
        End Set
    End Property

    ''' <summary>
    ''' The mailing address is split into street, city, state and zip strings. None of them is
    ''' checked against the others.
    ''' </summary>
    Private mMailAddress As String
    Public Property MailAddress() As String
        Get
            Return mMailAddress
        End Get
        Set(ByVal Value As String)
            mMailAddress = Value
        End Set
    End Property

    Private mMailCity As String
    Public Property MailCity() As String
        Get
            Return mMailCity
        End Get
        Set(ByVal Value As String)
            mMailCity = Value
        End Set
    End Property

    Private mMailState As String
    Public Property MailState() As String
        Get
            Return mMailState
        End Get
        Set(ByVal Value As String)
            mMailState = Value
        End Set
    End Property

    Private mMailZip As String
    Public Property MailZip() As String
        Get
            Return mMailZip
        End Get
        Set(ByVal Value As String)
            mMailZip = Value
        End Set
    End Property

    ''' <summary>
    ''' The telephone is stored as text in whatever format it was given.
    ''' </summary>
    Private mTelephone As String
    Public Property Telephone() As String
        Get
            Return mTelephone
        End Get
        Set(ByVal Value As String)
            mTelephone = Value
        End Set
    End Property

    Private mStateWicId As String
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Private mGender As String
    Public Property Gender() As String
        Get
            Return mGender
        End Get
        Set(ByVal Value As String)
            mGender = Value
        End Set
    End Property

    Private mRace As String
    Public Property Race() As String
        Get
            Return mRace
        End Get
        Set(ByVal Value As String)
            mRace = Value
        End Set
    End Property

#End Region

#Region " Ineligibility properties "

    ''' <summary>
    ''' Income is a Decimal, so cents stay exact. It starts at 0 in InitObject, which cannot be told
    ''' apart from a stated zero income.
    ''' </summary>
    Private mIncomeAmount As Decimal
    Public Property IncomeAmount() As Decimal
        Get
            Return mIncomeAmount
        End Get
        Set(ByVal Value As Decimal)
            mIncomeAmount = Value
        End Set
    End Property

    ''' <summary>
    ''' Household size starts at 0, so an unset size reads as 0 rather than as missing.
    ''' </summary>
    Private mHouseholdSize As Integer
    Public Property HouseholdSize() As Integer
        Get
            Return mHouseholdSize
        End Get
        Set(ByVal Value As Integer)
            mHouseholdSize = Value
        End Set
    End Property

    Private mProofOfIncome As String
    Public Property ProofOfIncome() As String
        Get
            Return mProofOfIncome
        End Get
        Set(ByVal Value As String)
            mProofOfIncome = Value
        End Set
    End Property

    ''' <summary>
    ''' The property and field keep the spelling IneligilibityDate, so callers must use that exact
    ''' name.
    ''' </summary>
    Private mIneligilibityDate As Date
    Public Property IneligilibityDate() As Date
        Get
            Return mIneligilibityDate
        End Get
        Set(ByVal Value As Date)
            mIneligilibityDate = Value
        End Set
    End Property

    ''' <summary>
    ''' The reason is free text, and no list of allowed reasons is checked here.
    ''' </summary>
    Private mIneligilibityReason As String
    Public Property IneligilibityReason() As String
        Get
            Return mIneligilibityReason
        End Get
        Set(ByVal Value As String)
            mIneligilibityReason = Value
        End Set
    End Property

#End Region

#Region " Fair Hearing properties "

    ''' <summary>
    ''' The fair-hearing block names the officer and the agency that hears appeals, with its own
    ''' address fields separate from the participant's mailing address.
    ''' </summary>
    Private mFairHearingOfficerName As String
    Public Property FairHearingOfficerName() As String
        Get
            Return mFairHearingOfficerName
        End Get
        Set(ByVal Value As String)
            mFairHearingOfficerName = Value
        End Set
    End Property

    Private mAgencyName As String
    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value
        End Set
    End Property

    Private mAgencyAddress As String
    Public Property AgencyAddress() As String
        Get
            Return mAgencyAddress
        End Get
        Set(ByVal Value As String)
            mAgencyAddress = Value
        End Set
    End Property

    Private mAgencyCity As String
    Public Property AgencyCity() As String
        Get
            Return mAgencyCity
        End Get
        Set(ByVal Value As String)
            mAgencyCity = Value
        End Set
    End Property

    Private mAgencyZip As String
    Public Property AgencyZip() As String
        Get
            Return mAgencyZip
        End Get
        Set(ByVal Value As String)
            mAgencyZip = Value
        End Set
    End Property

    Private mAgencyState As String
    Public Property AgencyState() As String
        Get
            Return mAgencyState
        End Get
        Set(ByVal Value As String)
            mAgencyState = Value
        End Set
    End Property

    Private mAgencyTelephone As String
    Public Property AgencyTelephone() As String
        Get
            Return mAgencyTelephone
        End Get
        Set(ByVal Value As String)
            mAgencyTelephone = Value
        End Set
    End Property

#End Region

#Region " InfoPoint properties "

    ''' <summary>
    ''' The InfoPoint group records which clinic a notice was queued for, when, and the queued
    ''' notice text.
    ''' </summary>
    Private mClinicId As String
    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property

    ''' <summary>
    ''' This date starts as Nothing, so a notice that was never queued reads as Date.MinValue.
    ''' </summary>
    Private mQueuedIneligibilityDate As Date
    Public Property QueuedIneligibilityDate() As Date
        Get
            Return mQueuedIneligibilityDate
        End Get
        Set(ByVal Value As Date)
            mQueuedIneligibilityDate = Value
        End Set
    End Property

    Private mQueuedIneligibilityNotice As String
    Public Property QueuedIneligibilityNotice() As String
        Get
            Return mQueuedIneligibilityNotice
        End Get
        Set(ByVal Value As String)
            mQueuedIneligibilityNotice = Value
        End Set
    End Property


#End Region

#End Region

    ''' <summary>
    ''' InitObject resets all four groups of fields so that a fresh notice never holds Nothing
    ''' strings.
    ''' </summary>
    Protected Overrides Sub InitObject()

        ' FieldMappings must be set before FieldValues.Load, which receives it as its argument.
        Me.FieldMappings = IneligibilityNoticeMapping.GetMappings()
        FieldValues.Load(Me.FieldMappings)

        ' Participant properties
        mFirstName = ""
        mLastName = ""
        mMiddleInitial = ""
        mMailAddress = ""
        mMailCity = ""
        mMailState = ""
        mMailZip = ""
        mTelephone = ""
        mStateWicId = ""
        mGender = ""
        mRace = ""

        ' Ineligibility properties
        mIncomeAmount = 0
        mHouseholdSize = 0
        mProofOfIncome = ""
        ' Nothing for a Date is Date.MinValue, so readers of this date must treat that value as
        ' not set.
        mIneligilibityDate = Nothing
        mIneligilibityReason = ""

        ' Fair Hearing properties
        mFairHearingOfficerName = ""
        mAgencyName = ""
        mAgencyAddress = ""
        mAgencyCity = ""
        mAgencyZip = ""
        mAgencyState = ""
        mAgencyTelephone = ""

        ' InfoPoint properties
        mClinicId = ""
        mQueuedIneligibilityDate = Nothing
        mQueuedIneligibilityNotice = ""

    End Sub

    Public Overrides Sub Verify()

    End Sub

End Class
#End Region

#Region " IneligibilityNotices "

''' <summary>
''' Typed collection of notices, and the only collection in this file. It adds no members beyond the
''' typed indexer.
''' </summary>
Public Class IneligibilityNotices
    Inherits BPDS.BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As IneligibilityNotice
        Get
            ' DirectCast throws InvalidCastException if something other than an
            ' IneligibilityNotice is stored through the base collection.
            Return DirectCast(MyBase.Item(index), IneligibilityNotice)
        End Get
        Set(ByVal Value As IneligibilityNotice)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class

#End Region
