' Holds one participant row for participant lists, plus a typed serialisable list of such rows. A
' row carries ids, names, demographics, certification and mid-certification dates, check dates and
' statuses named for monthly, bimonthly and trimonthly frequencies, appointment details and
' contact data. InitObject first loads the field mappings from Mapping.ParticipantListItemMapping
' into FieldValues, then resets most private fields. Every property is a direct get/set pair over
' one field, with no checks and no derived values. Verify does nothing, so nothing here enforces
' date order or agreement between status fields.
Option Explicit On

Imports System
Imports System.Xml.Serialization
Imports DRALENIA.BPDS

''' <summary>
''' For .NET runtime serialisation to succeed, every field type and the BusinessObject base must
''' also be serialisable; keep that in mind when adding fields.
''' </summary>
<Serializable()> _
Public Class ParticipantListItem
    Inherits BusinessObject

#Region "Class Member Declarations"
    ''' <summary>
    ''' InitObject sets each of these id and name strings to String.Empty.
    ''' </summary>
    Private mStateWicId, mHouseholdId, mLastName, mFirstName, mMiddleInitial As String
    Private mWicStatus, mGender As String
    Private mDateOfBirth As Date   'SharedDate
    Private mOnPremisesDate As Date
    Private mClinicId, mAgencyId As String 'ClinicId, AgencyId
    ''' <summary>
    ''' InitObject does not reset mTelephone, so Telephone returns Nothing until set.
    ''' </summary>
    Private mTelephone As String 'PhoneNumber
    Private mNextAppointmentDate, mTerminationDate, mCertStartDate As Date
    Private mCertDueDate As Date
    Private mIsTerminated As Boolean
    ''' <summary>
    ''' These are three parallel dates, one per frequency suffix. InitObject assigns only
    ''' mLastDateToUseWicChecks, but the other Date fields already start at Date.MinValue, the same
    ''' value Nothing would give them.
    ''' </summary>
    Private mLastDateToUseWicChecks, mLastDateToUseWicChecksBiMonthly, mLastDateToUseWicChecksTriMonthly As Date 'SharedDate
    Private mPrintedFirstDateToUseWicChecks, mPrintedFirstDateToUseWicChecksBimonthly, mPrintedFirstDateToUseWicChecksTrimonthly As Date
    ''' <summary>
    ''' InitObject never sets these status strings, so they stay Nothing until assigned. The
    ''' unsuffixed field is exposed through the property CheckStatusMonthly.
    ''' </summary>
    Private mCheckStatus, mCheckStatusBiMonthly, mCheckStatusTriMonthly As String
    Private mIssuanceFrequency As String
    ''' <summary>
    ''' InitObject assigns Nothing, which stores 0 for an Integer, so an unset certification id
    ''' reads as 0.
    ''' </summary>
    Private mCertificationId As Integer
    Private mTermReason As String
    '#Auto Generate Cert
    Private mCertEffDate, mCertEndDate, mMidCertDueDate, mMidCertCompleteDate As Date
    Private mApptId As Integer
    Private mApptDate As Date
    Private mApptType, mResource As String
    ''' <summary>
    ''' InitObject resets mSSN to String.Empty but not mRaceEthnicity, which stays Nothing until
    ''' set.
    ''' </summary>
    Private mSSN, mRaceEthnicity As String
    ''' <summary>
    ''' InitObject leaves the mother's and authorised representative's name fields, mAddress and
    ''' mPANNumber untouched, so each of these properties returns Nothing until its setter runs.
    ''' </summary>
    Private mMotherFirstName, mMotherMiddleInitial, mMotherLastName As String
    Private mAuthRepLastName, mAuthRepFirstName, mAuthRepMiddleInitial As String
    Private mAddress As String
    Private mAppointmentTime As String
    Private mPANNumber As String
    ''' <summary>
    ''' InitObject assigns Nothing to mIsAppointmentKept, which stores False. mHasAppointmentToday
    ''' is not assigned there but is False by default too.
    ''' </summary>
    Private mIsAppointmentKept, mHasAppointmentToday As Boolean

    Private mExternalID As String
    Private mDuplicateOf As String
    ''' <summary>
    ''' AppointmentTimeString is kept beside mAppointmentTime as a separate string. Both start at
    ''' String.Empty, and the class never derives one from the other, so callers must keep them
    ''' consistent.
    ''' </summary>
    Private mAppointmentTimeString As String
    Private mOnsiteClnId As String
#End Region

#Region "Properties"
    Public Property PANNumber() As String
        Get
            Return mPANNumber
        End Get
        Set(ByVal Value As String)
            mPANNumber = Value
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

    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal value As String)
            mHouseholdId = value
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

    Public Property DateOfBirth() As Date
        Get
            Return mDateOfBirth
        End Get
        Set(ByVal value As Date)
            mDateOfBirth = value
        End Set
    End Property

    Public Property TerminationDate() As Date
        Get
            Return mTerminationDate
        End Get
        Set(ByVal value As Date)
            mTerminationDate = value
        End Set
    End Property

    Public Property CertStartDate() As Date
        Get
            Return mCertStartDate
        End Get
        Set(ByVal value As Date)
            mCertStartDate = value
        End Set
    End Property

    Public Property CertDueDate() As Date
        Get
            Return mCertDueDate
        End Get
        Set(ByVal value As Date)
            mCertDueDate = value
        End Set
    End Property

    Public Property Telephone() As String
        Get
            Return mTelephone
        End Get
        Set(ByVal value As String)
            mTelephone = value
        End Set
    End Property

    Public Property IsTerminated() As Boolean
        Get
            Return mIsTerminated
        End Get
        Set(ByVal value As Boolean)
            mIsTerminated = value
        End Set
    End Property


    Public Property LastDateToUseWicChecks() As Date
        Get
            Return mLastDateToUseWicChecks
        End Get
        Set(ByVal value As Date)
            mLastDateToUseWicChecks = value
        End Set
    End Property

    Public Property LastDateToUseWicChecksBiMonthly() As Date
        Get
            Return mLastDateToUseWicChecksBiMonthly
        End Get
        Set(ByVal value As Date)
            mLastDateToUseWicChecksBiMonthly = value
        End Set
    End Property

    Public Property LastDateToUseWicChecksTriMonthly() As Date
        Get
            Return mLastDateToUseWicChecksTriMonthly
        End Get
        Set(ByVal value As Date)
            mLastDateToUseWicChecksTriMonthly = value
        End Set
    End Property

    Public Property PrintedFirstDateToUseWicChecks() As Date
        Get
            Return mPrintedFirstDateToUseWicChecks
        End Get
        Set(ByVal value As Date)
            mPrintedFirstDateToUseWicChecks = value
        End Set
    End Property

    ''' <summary>
    ''' The backing field is declared as mPrintedFirstDateToUseWicChecksBimonthly. Visual Basic
    ''' identifiers are case-insensitive, so the different capitalisation names the same field.
    ''' </summary>
    Public Property PrintedFirstDateToUseWicChecksBiMonthly() As Date
        Get
            Return mPrintedFirstDateToUseWicChecksBimonthly
        End Get
        Set(ByVal value As Date)
            mPrintedFirstDateToUseWicChecksBimonthly = value
        End Set
    End Property

    Public Property PrintedFirstDateToUseWicChecksTriMonthly() As Date
        Get
            Return mPrintedFirstDateToUseWicChecksTrimonthly
        End Get
        Set(ByVal value As Date)
            mPrintedFirstDateToUseWicChecksTrimonthly = value
        End Set
    End Property

    ''' <summary>
    ''' The property name says Monthly, but its backing field is mCheckStatus, the one without a
    ''' frequency suffix.
    ''' </summary>
    Public Property CheckStatusMonthly() As String
        Get
            Return mCheckStatus
        End Get
        Set(ByVal value As String)
            mCheckStatus = value
        End Set
    End Property

    Public Property CheckStatusBiMonthly() As String
        Get
            Return mCheckStatusBiMonthly
        End Get
        Set(ByVal value As String)
            mCheckStatusBiMonthly = value
        End Set
    End Property

    Public Property CheckStatusTriMonthly() As String
        Get
            Return mCheckStatusTriMonthly
        End Get
        Set(ByVal value As String)
            mCheckStatusTriMonthly = value
        End Set
    End Property


    Public Property NextAppointmentDate() As Date
        Get
            Return mNextAppointmentDate
        End Get
        Set(ByVal value As Date)
            mNextAppointmentDate = value
        End Set
    End Property

    Public Property IssuanceFrequency() As String
        Get
            Return mIssuanceFrequency
        End Get
        Set(ByVal value As String)
            mIssuanceFrequency = value
        End Set
    End Property

    Public Property OnPremisesDate() As Date
        Get
            Return mOnPremisesDate
        End Get
        Set(ByVal value As Date)
            mOnPremisesDate = value
        End Set
    End Property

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

    Public Property CertificationId() As Integer
        Get
            Return mCertificationId
        End Get
        Set(ByVal value As Integer)
            mCertificationId = value
        End Set
    End Property

    Public Property TermReason() As String
        Get
            Return mTermReason
        End Get
        Set(ByVal value As String)
            mTermReason = value
        End Set
    End Property

    Public Property CertEffDate() As Date
        Get
            Return mCertEffDate
        End Get
        Set(ByVal value As Date)
            mCertEffDate = value
        End Set
    End Property


    Public Property CertEndDate() As Date
        Get
            Return mCertEndDate
        End Get
        Set(ByVal value As Date)
            mCertEndDate = value
        End Set
    End Property

    Public Property MidCertDueDate() As Date
        Get
            Return mMidCertDueDate
        End Get
        Set(ByVal value As Date)
            mMidCertDueDate = value
        End Set
    End Property


    Public Property MidCertCompleteDate() As Date
        Get
            Return mMidCertCompleteDate
        End Get
        Set(ByVal value As Date)
            mMidCertCompleteDate = value
        End Set
    End Property

    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal value As String)
            mWicStatus = value
        End Set
    End Property

    Public Property Gender() As String
        Get
            Return mGender
        End Get
        Set(ByVal value As String)
            mGender = value
        End Set
    End Property

    Public Property ApptId() As Integer
        Get
            Return mApptId
        End Get
        Set(ByVal value As Integer)
            mApptId = value
        End Set
    End Property

    Public Property ApptDate() As Date
        Get
            Return mApptDate
        End Get
        Set(ByVal value As Date)
            mApptDate = value
        End Set
    End Property

    Public Property ApptType() As String
        Get
            Return mApptType
        End Get
        Set(ByVal value As String)
            mApptType = value
        End Set
    End Property

    Public Property Resource() As String
        Get
            Return mResource
        End Get
        Set(ByVal value As String)
            mResource = value
        End Set
    End Property

    Public Property SSN() As String
        Get
            Return mSSN
        End Get
        Set(ByVal value As String)
            mSSN = value
        End Set
    End Property

    Public Property RaceEthnicity() As String
        Get
            Return mRaceEthnicity
        End Get
        Set(ByVal value As String)
            mRaceEthnicity = value
        End Set
    End Property

    Public Property MotherFirstName() As String
        Get
            Return mMotherFirstName
        End Get
        Set(ByVal value As String)
            mMotherFirstName = value
        End Set
    End Property

    Public Property MotherMiddleInitial() As String
        Get
            Return mMotherMiddleInitial
        End Get
        Set(ByVal value As String)
            mMotherMiddleInitial = value
        End Set
    End Property

    Public Property MotherLastName() As String
        Get
            Return mMotherLastName
        End Get
        Set(ByVal value As String)
            mMotherLastName = value
        End Set
    End Property

    Public Property AuthRepLastName() As String
        Get
            Return mAuthRepLastName
        End Get
        Set(ByVal value As String)
            mAuthRepLastName = value
        End Set
    End Property

    Public Property AuthRepFirstName() As String
        Get
            Return mAuthRepFirstName
        End Get
        Set(ByVal value As String)
            mAuthRepFirstName = value
        End Set
    End Property

    Public Property AuthRepMiddleInitial() As String
        Get
            Return mAuthRepMiddleInitial
        End Get
        Set(ByVal value As String)
            mAuthRepMiddleInitial = value
        End Set
    End Property

    Public Property Address() As String
        Get
            Return mAddress
        End Get
        Set(ByVal value As String)
            mAddress = value
        End Set
    End Property

    Public Property AppointmentTime() As String
        Get
            Return mAppointmentTime
        End Get
        Set(ByVal value As String)
            mAppointmentTime = value
        End Set
    End Property


    Public Property AppointmentTimeString() As String
        Get
            Return mAppointmentTimeString
        End Get
        Set(ByVal value As String)
            mAppointmentTimeString = value
        End Set
    End Property

    ''' <summary>
    ''' Declared Overloads, which hides any base member with the same name and signature. The body
    ''' itself only wraps mIsAppointmentKept.
    ''' </summary>
    Public Overloads Property IsAppointmentKept() As Boolean
        Get
            Return mIsAppointmentKept
        End Get
        Set(ByVal value As Boolean)
            mIsAppointmentKept = value
        End Set
    End Property

    ''' <summary>
    ''' Also declared Overloads. Nothing in this class sets the value from other fields; it changes
    ''' only through this setter.
    ''' </summary>
    Public Overloads Property HasAppointmentToday() As Boolean
        Get
            Return mHasAppointmentToday
        End Get
        Set(ByVal value As Boolean)
            mHasAppointmentToday = value
        End Set
    End Property

    Public Property ExternalID() As String
        Get
            Return mExternalID
        End Get
        Set(ByVal Value As String)
            mExternalID = Value
        End Set
    End Property

    Public Property DuplicateOf() As String
        Get
            Return mDuplicateOf
        End Get
        Set(ByVal Value As String)
            mDuplicateOf = Value
        End Set
    End Property

    Public Property OnsiteClnId() As String
        Get
            Return mOnsiteClnId
        End Get
        Set(ByVal value As String)
            mOnsiteClnId = value
        End Set
    End Property
#End Region

#Region "Methods"
    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()
        ' FieldValues.Load must run after FieldMappings is assigned on the line above, or it would
        ' load whatever FieldMappings held before.
        FieldMappings = Mapping.ParticipantListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mStateWicId = String.Empty
        mHouseholdId = String.Empty
        mLastName = String.Empty
        mFirstName = String.Empty
        mMiddleInitial = String.Empty
        ' Nothing on a Date stores Date.MinValue. For example, DateOfBirth, TerminationDate and
        ' CertDueDate all read 1/1/0001 00:00:00 until set.
        mDateOfBirth = Nothing
        mTerminationDate = Nothing
        mCertStartDate = Nothing
        mCertDueDate = Nothing
        ' Nothing on a Boolean stores False, so IsTerminated starts as False.
        mIsTerminated = Nothing
        mLastDateToUseWicChecks = Nothing
        mIssuanceFrequency = String.Empty
        mOnPremisesDate = Nothing
        mAgencyId = String.Empty
        mClinicId = String.Empty
        mCertificationId = Nothing
        mTermReason = String.Empty
        mCertEffDate = Nothing
        mCertEndDate = Nothing
        mWicStatus = String.Empty
        mGender = String.Empty
        ' ApptId becomes 0, and ApptDate becomes Date.MinValue.
        mApptId = Nothing
        mApptDate = Nothing
        mApptType = String.Empty
        mResource = String.Empty
        mSSN = String.Empty
        mAppointmentTime = String.Empty
        mAppointmentTimeString = String.Empty
        ' Stores False. IsAppointmentKept therefore reports False until a setter changes it.
        mIsAppointmentKept = Nothing
        mExternalID = String.Empty
        mDuplicateOf = String.Empty
        mOnsiteClnId = String.Empty
    End Sub


    ''' <summary>
    ''' No validation is done, so every combination of field values is accepted.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class

<Serializable()> _
Public Class ParticipantListItems
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Typed default indexer. Reads cast with CType and throw InvalidCastException when the stored
    ''' element is not a ParticipantListItem. A Nothing element comes back as Nothing, and the
    ''' setter passes the value to the base unchecked.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As ParticipantListItem
        Get
            Return CType(MyBase.Item(index), ParticipantListItem)
        End Get
        Set(ByVal Value As ParticipantListItem)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
