' Holds one appointment-list row as private fields behind plain get/set properties whose setters
' do no checks or conversion. InitObject first hands the mappings from AppointmentListItemMapping
' to the base object and loads FieldValues from them, then resets every field to an empty string,
' zero, False or Date.MinValue. The AppointmentListItems collection casts its items back to this
' type, so lists built from the appointment queries are read through these properties.
' FollowUpDateFormatted is the only derived value, and it relies on Date.MinValue meaning that no
' follow-up date was set.
Option Strict On
Option Explicit On
Imports WIC.Calendar.Mapping
Imports DRALENIA.BPDS

Namespace WIC.Calendar
    ''' <summary>
    ''' One appointment or class enrollment row for the appointment lists (schedules, missed,
    ''' upcoming and queued appointments, notices): the appointment with its type and resource, the
    ''' member and household, the clinic's address and telephone (in the Agency* properties) and the
    ''' kept, queued, confirmed and follow-up flags. Rows are read from the V_Schedules mapping or
    ''' from the appointment queries whose columns carry the same names.
    ''' </summary>
    Public Class AppointmentListItem
        Inherits BusinessObject

        ''' <summary>
        ''' Each text matches the name of a property below, so code that refers to properties by
        ''' name can use these constants; rename the constant together with its property.
        ''' </summary>
        Public Const AgencyIdPropertyName As String = "AgencyId"
        Public Const ClinicIdPropertyName As String = "ClinicId"
        Public Const AppointmentDatePropertyName As String = "AppointmentDate"
        Public Const WicStatusCodePropertyName As String = "WicStatusCode"

        ''' <summary>
        ''' One private field backs each property, and the property returns or replaces it
        ''' unchanged.
        ''' </summary>
        Private mAgencyId As String
        Private mAgencyName As String
        ''' <summary>
        ''' Zero after InitObject, so 0 reads as no appointment row loaded.
        ''' </summary>
        Private mAppointmentId As Integer
        ''' <summary>
        ''' Date fields cannot hold null, so an unset value is Date.MinValue; test against that
        ''' value rather than against a database NULL.
        ''' </summary>
        Private mAppointmentDate As Date
        ''' <summary>
        ''' Kept as text, not as part of AppointmentDate; the scheduling code in this document reads
        ''' appointment times as HHMM strings, where "1430" is 870 minutes after midnight.
        ''' </summary>
        Private mAppointmentTime As String
        Private mAppointmentTypeId As Integer
        ''' <summary>
        ''' Class-enrollment rows from this document's query always carry the fixed text 'Group
        ''' Nutrition' here instead of a type table description.
        ''' </summary>
        Private mTypeDescription As String
        ''' <summary>
        ''' Minutes, matching how the scheduling checks add DURATION to a start time in minutes;
        ''' nothing here rejects zero or negative values.
        ''' </summary>
        Private mDuration As Integer
        Private mAppointmentResourceId As Integer
        Private mResourceName As String
        ''' <summary>
        ''' The class-enrollment query returns an empty string here when a session has no
        ''' enrollment, so an empty ID can mean an unfilled class slot.
        ''' </summary>
        Private mStateWicId As String
        Private mHouseholdId As String
        Private mClinicId As String
        Private mClinicName As String
        ''' <summary>
        ''' The query builds this as last name, a space, first name and then the trimmed middle
        ''' initial when one exists; with no member row it is a single space.
        ''' </summary>
        Private mMemberName As String
        Private mFirstName As String
        Private mLastName As String
        ''' <summary>
        ''' The code from the member record; mWicStatus holds the description joined from the
        ''' WicStatus table, and the two are set independently.
        ''' </summary>
        Private mWicStatusCode As String
        Private mWicStatus As String
        ''' <summary>
        ''' On class rows this is the dictionary description of the class's own language, while
        ''' mLanguagePreferred is the household's stored preference, so the two can differ.
        ''' </summary>
        Private mLanguage As String
        Private mLanguagePreferred As String
        ''' <summary>
        ''' Class-enrollment rows return NULL for CreateDate, FOLLOWUPDATE, Followupcomments and
        ''' PrescreeningComments, so these fields carry data only for appointment rows.
        ''' </summary>
        Private mCreateDate As Date
        Private mFollowUpDate As Date
        Private mFollowUpComments As String
        Private mIsFollowupCompleted As Boolean
        ''' <summary>
        ''' The class query defaults the high-risk, kept, queued and missed-notice columns to 'N'
        ''' when the member or enrollment has none.
        ''' </summary>
        Private mIsHighRisk As Boolean
        Private mIsInterpreterNeeded As Boolean
        Private mDisability As String
        Private mIsQueued As Boolean
        Private mIsMissedNoticeProduced As Boolean
        Private mIsAppointmentKept As Boolean
        ''' <summary>
        ''' Filled from the class type's topic for class rows; appointment rows have no class type
        ''' to supply it.
        ''' </summary>
        Private mGroupTopic As String
        Private mPrescreeningComments As String
        Private mIsConfirmed As Boolean
        Private mConfirmedDate As Date
        Private mConfirmedComment As String
        ''' <summary>
        ''' For class rows the query works out a reminder date as ClassReminderInterval days before
        ''' the class, or 7 days when the interval is NULL, so a class on day D with interval 3
        ''' gives D minus 3.
        ''' </summary>
        Private mAppointmentReminderDate As Date
        Private mClinicEmail As String
        Private mMemberEmail As String
        Private mMemberAddress As String
        Private mMemberCity As String
        Private mMemberState As String
        Private mMemberZip As String
        Private mAgencyAddress As String
        Private mAgencyCity As String
        Private mAgencyState As String
        Private mAgencyZip As String
        ''' <summary>
        ''' In the class-enrollment query the Telephone column is the household's first phone; the
        ''' site's phone is returned separately as ClinicPhone.
        ''' </summary>
        Private mTelephone As String
        ''' <summary>
        ''' A preformatted text kept apart from AppointmentDate; nothing in this class fills it from
        ''' the Date value, so the two can disagree unless the caller sets both.
        ''' </summary>
        Private mAppointmentDateStr As String
        Private mLetterDateStr As String

        Public Property AgencyId() As String
            Get
                Return mAgencyId
            End Get
            Set(ByVal Value As String)
                mAgencyId = Value
            End Set
        End Property

        Public Property AgencyName() As String
            Get
                Return mAgencyName
            End Get
            Set(ByVal Value As String)
                mAgencyName = Value
            End Set
        End Property

        Public Property AppointmentId() As Integer
            Get
                Return mAppointmentId
            End Get
            Set(ByVal Value As Integer)
                mAppointmentId = Value
            End Set
        End Property

        Public Property AppointmentDate() As Date
            Get
                Return mAppointmentDate
            End Get
            Set(ByVal Value As Date)
                mAppointmentDate = Value
            End Set
        End Property

        Public Property AppointmentTime() As String
            Get
                Return mAppointmentTime
            End Get
            Set(ByVal Value As String)
                mAppointmentTime = Value
            End Set
        End Property

        Public Property AppointmentTypeId() As Integer
            Get
                Return mAppointmentTypeId
            End Get
            Set(ByVal Value As Integer)
                mAppointmentTypeId = Value
            End Set
        End Property

        Public Property TypeDescription() As String
            Get
                Return mTypeDescription
            End Get
            Set(ByVal Value As String)
                mTypeDescription = Value
            End Set
        End Property

        ''' <summary>
        ''' No range check, so a Duration read from a row is stored exactly as given.
        ''' </summary>
        Public Property Duration() As Integer
            Get
                Return mDuration
            End Get
            Set(ByVal Value As Integer)
                mDuration = Value
            End Set
        End Property

        Public Property AppointmentResourceId() As Integer
            Get
                Return mAppointmentResourceId
            End Get
            Set(ByVal Value As Integer)
                mAppointmentResourceId = Value
            End Set
        End Property

        Public Property ResourceName() As String
            Get
                Return mResourceName
            End Get
            Set(ByVal Value As String)
                mResourceName = Value
            End Set
        End Property

        Public Property StateWicId() As String
            Get
                Return mStateWicId
            End Get
            Set(ByVal Value As String)
                mStateWicId = Value
            End Set
        End Property

        Public Property HouseholdId() As String
            Get
                Return mHouseholdId
            End Get
            Set(ByVal Value As String)
                mHouseholdId = Value
            End Set
        End Property

        ''' <summary>
        ''' The service-site ID under the name ClinicId; the scheduling query binds it as a VarChar
        ''' of length 3.
        ''' </summary>
        Public Property ClinicId() As String
            Get
                Return mClinicId
            End Get
            Set(ByVal Value As String)
                mClinicId = Value
            End Set
        End Property

        Public Property ClinicName() As String
            Get
                Return mClinicName
            End Get
            Set(ByVal Value As String)
                mClinicName = Value
            End Set
        End Property

        Public Property MemberName() As String
            Get
                Return mMemberName
            End Get
            Set(ByVal Value As String)
                mMemberName = Value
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

        Public Property WicStatusCode() As String
            Get
                Return mWicStatusCode
            End Get
            Set(ByVal Value As String)
                mWicStatusCode = Value
            End Set
        End Property

        Public Property WicStatus() As String
            Get
                Return mWicStatus
            End Get
            Set(ByVal Value As String)
                mWicStatus = Value
            End Set
        End Property

        Public Property Language() As String
            Get
                Return mLanguage
            End Get
            Set(ByVal Value As String)
                mLanguage = Value
            End Set
        End Property

        Public Property LanguagePreferred() As String
            Get
                Return mLanguagePreferred
            End Get
            Set(ByVal Value As String)
                mLanguagePreferred = Value
            End Set
        End Property

        Public Property CreateDate() As Date
            Get
                Return mCreateDate
            End Get
            Set(ByVal Value As Date)
                mCreateDate = Value
            End Set
        End Property

        Public Property FollowUpDate() As Date
            Get
                Return mFollowUpDate
            End Get
            Set(ByVal Value As Date)
                mFollowUpDate = Value
            End Set
        End Property

        Public Property FollowUpComments() As String
            Get
                Return mFollowUpComments
            End Get
            Set(ByVal Value As String)
                mFollowUpComments = Value
            End Set
        End Property

        Public Property IsFollowupCompleted() As Boolean
            Get
                Return mIsFollowupCompleted
            End Get
            Set(ByVal Value As Boolean)
                mIsFollowupCompleted = Value
            End Set
        End Property

        Public Property IsHighRisk() As Boolean
            Get
                Return mIsHighRisk
            End Get
            Set(ByVal Value As Boolean)
                mIsHighRisk = Value
            End Set
        End Property

        Public Property IsInterpreterNeeded() As Boolean
            Get
                Return mIsInterpreterNeeded
            End Get
            Set(ByVal Value As Boolean)
                mIsInterpreterNeeded = Value
            End Set
        End Property

        Public Property Disability() As String
            Get
                Return mDisability
            End Get
            Set(ByVal Value As String)
                mDisability = Value
            End Set
        End Property

        Public Property IsQueued() As Boolean
            Get
                Return mIsQueued
            End Get
            Set(ByVal Value As Boolean)
                mIsQueued = Value
            End Set
        End Property

        Public Property IsMissedNoticeProduced() As Boolean
            Get
                Return mIsMissedNoticeProduced
            End Get
            Set(ByVal Value As Boolean)
                mIsMissedNoticeProduced = Value
            End Set
        End Property

        Public Property IsAppointmentKept() As Boolean
            Get
                Return mIsAppointmentKept
            End Get
            Set(ByVal Value As Boolean)
                mIsAppointmentKept = Value
            End Set
        End Property

        Public Property GroupTopic() As String
            Get
                Return mGroupTopic
            End Get
            Set(ByVal Value As String)
                mGroupTopic = Value
            End Set
        End Property

        Public Property PrescreeningComments() As String
            Get
                Return mPrescreeningComments
            End Get
            Set(ByVal Value As String)
                mPrescreeningComments = Value
            End Set
        End Property

        Public Property IsConfirmed() As Boolean
            Get
                Return mIsConfirmed
            End Get
            Set(ByVal Value As Boolean)
                mIsConfirmed = Value
            End Set
        End Property

        Public Property ConfirmedDate() As Date
            Get
                Return mConfirmedDate
            End Get
            Set(ByVal Value As Date)
                mConfirmedDate = Value
            End Set
        End Property

        Public Property ConfirmedComment() As String
            Get
                Return mConfirmedComment
            End Get
            Set(ByVal Value As String)
                mConfirmedComment = Value
            End Set
        End Property

        Public Property AppointmentReminderDate() As Date
            Get
                Return mAppointmentReminderDate
            End Get
            Set(ByVal Value As Date)
                mAppointmentReminderDate = Value
            End Set
        End Property

        Public Property ClinicEmail() As String
            Get
                Return mClinicEmail
            End Get
            Set(ByVal Value As String)
                mClinicEmail = Value
            End Set
        End Property

        Public Property MemberEmail() As String
            Get
                Return mMemberEmail
            End Get
            Set(ByVal Value As String)
                mMemberEmail = Value
            End Set
        End Property

        Public Property MemberAddress() As String
            Get
                Return mMemberAddress
            End Get
            Set(ByVal Value As String)
                mMemberAddress = Value
            End Set
        End Property

        Public Property MemberCity() As String
            Get
                Return mMemberCity
            End Get
            Set(ByVal Value As String)
                mMemberCity = Value
            End Set
        End Property

        Public Property MemberState() As String
            Get
                Return mMemberState
            End Get
            Set(ByVal Value As String)
                mMemberState = Value
            End Set
        End Property

        Public Property MemberZip() As String
            Get
                Return mMemberZip
            End Get
            Set(ByVal Value As String)
                mMemberZip = Value
            End Set
        End Property

        Public Property AgencyAddress() As String
            Get
                Return mAgencyAddress
            End Get
            Set(ByVal Value As String)
                mAgencyAddress = Value
            End Set
        End Property

        Public Property AgencyCity() As String
            Get
                Return mAgencyCity
            End Get
            Set(ByVal Value As String)
                mAgencyCity = Value
            End Set
        End Property

        Public Property AgencyState() As String
            Get
                Return mAgencyState
            End Get
            Set(ByVal Value As String)
                mAgencyState = Value
            End Set
        End Property

        Public Property AgencyZip() As String
            Get
                Return mAgencyZip
            End Get
            Set(ByVal Value As String)
                mAgencyZip = Value
            End Set
        End Property

        Public Property Telephone() As String
            Get
                Return mTelephone
            End Get
            Set(ByVal Value As String)
                mTelephone = Value
            End Set
        End Property

        Public Property AppointmentDateStr() As String
            Get
                Return mAppointmentDateStr
            End Get
            Set(ByVal Value As String)
                mAppointmentDateStr = Value
            End Set
        End Property

        Public Property LetterDateStr() As String
            Get
                Return mLetterDateStr
            End Get
            Set(ByVal Value As String)
                mLetterDateStr = Value
            End Set
        End Property

        ''' <summary>
        ''' The follow-up date as MM/dd/yyyy, or an empty string while no follow-up date is set.
        ''' </summary>
        Public ReadOnly Property FollowUpDateFormatted() As String
            Get
                ' Because the initial value is Nothing, which equals Date.MinValue, a real date of
                ' 1/1/0001 would also be shown as empty.
                If mFollowUpDate = Date.MinValue Then
                    Return ""
                End If
                ' The "/" in this custom format is the current culture's date separator, so day 5
                ' of March gives "03/05/" plus the four-digit year under a slash-separated
                ' culture, and dots or dashes under others.
                Return mFollowUpDate.ToString("MM/dd/yyyy")
            End Get
        End Property

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Loads the mappings first, then empties the fields. Dates set to Nothing hold
        ''' Date.MinValue.
        ''' </summary>
        Protected Overrides Sub InitObject()
            ' The mappings must be assigned before Load, because Load is given
            ' MyBase.FieldMappings and would otherwise read whatever value was there before.
            MyBase.FieldMappings = AppointmentListItemMapping.GetMappings
            MyBase.FieldValues.Load(MyBase.FieldMappings)
            ' Strings start as "" rather than Nothing, so string comparisons and concatenation on
            ' a new item do not meet a null reference.
            mAgencyId = ""
            mAgencyName = ""
            mAppointmentId = 0
            mAppointmentDate = Nothing
            mAppointmentTime = ""
            mAppointmentTypeId = 0
            mTypeDescription = ""
            mDuration = 0
            mAppointmentResourceId = 0
            mResourceName = ""
            mStateWicId = ""
            mHouseholdId = ""
            mClinicId = ""
            mClinicName = ""
            mMemberName = ""
            mFirstName = ""
            mLastName = ""
            mWicStatusCode = ""
            mWicStatus = ""
            mLanguage = ""
            mLanguagePreferred = ""
            mCreateDate = Nothing
            mFollowUpDate = Nothing
            mFollowUpComments = ""
            ' Every flag starts False, so a new item reads as not kept, not queued, not confirmed
            ' and with no follow-up completed until a row is loaded into it.
            mIsFollowupCompleted = False
            mIsHighRisk = False
            mIsInterpreterNeeded = False
            mDisability = ""
            mIsQueued = False
            mIsMissedNoticeProduced = False
            mIsAppointmentKept = False
            mGroupTopic = ""
            mPrescreeningComments = ""
            mIsConfirmed = False
            mConfirmedDate = Nothing
            mConfirmedComment = ""
            mAppointmentReminderDate = Nothing
            mClinicEmail = ""
            mMemberEmail = ""
            mMemberAddress = ""
            mMemberCity = ""
            mMemberState = ""
            mMemberZip = ""
            mAgencyAddress = ""
            mAgencyCity = ""
            mAgencyState = ""
            mAgencyZip = ""
            mTelephone = ""
            mAppointmentDateStr = ""
            mLetterDateStr = ""
        End Sub

        ''' <summary>
        ''' Performs no checks, so any values are accepted.
        ''' </summary>
        Public Overrides Sub Verify()

        End Sub
    End Class
End Namespace
