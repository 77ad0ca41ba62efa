' Holds one row of a participant schedule list as private fields behind plain get/set properties,
' plus a collection whose default indexer returns entries typed as this row. Values arrive either
' through the property setters or through the field mapping that InitObject loads into
' FieldValues. The properties read and write only the private fields, so nothing shown here copies
' values between FieldValues and those fields. FormattedFollowupDate is the only derived value,
' and Verify accepts any state.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Namespace WIC.Calendar

    ''' <summary>
    ''' One scheduled appointment for a member, with household and mailing details, telephone, the
    ''' resource booked, status, group topic, kept status and follow-up information.
    ''' </summary>
    Public Class ParticipantScheduleListItem
        Inherits BusinessObject
#Region "Fields"
        ''' <summary>
        ''' Integer fields are never range-checked, so negative or zero values are stored as given.
        ''' </summary>
        Private mAppointmentID As Integer
        Private mHouseholdId As String
        Private mStateWicId As String
        Private mMemberName As String
        Private mMailAddress As String
        Private mMailCity As String
        Private mMailState As String
        Private mMailZip As String
        Private mTelephone As String
        ''' <summary>
        ''' The schedule date is a DateTime while the time of day sits separately in mScheduleTime
        ''' as text, and no code here combines or checks the two together.
        ''' </summary>
        Private mScheduleDate As DateTime
        Private mScheduleTime As String
        Private mAppointmentType As String
        Private mResourceName As String
        Private mWicStatus As String
        Private mGroupTopic As String
        Private mCreateDate As DateTime
        ''' <summary>
        ''' Kept status is free text rather than a Boolean, and nothing here limits which strings it
        ''' may hold.
        ''' </summary>
        Private mScheduleKept As String
        ''' <summary>
        ''' DateTime.MinValue in this field acts as the "no follow-up" marker that
        ''' FormattedFollowupDate tests for, so any code that clears a follow-up must write MinValue
        ''' rather than some other sentinel.
        ''' </summary>
        Private mFollowupDate As DateTime
        Private mAppointmentComments As String
        Private mFollowupComments As String
        ''' <summary>
        ''' No unit or upper bound is enforced for the duration; InitObject starts it at 0.
        ''' </summary>
        Private mDuration As Integer
        Private mType As String

#End Region

#Region "Properties"
        ''' <summary>
        ''' Display form of the follow-up date. DateTime.MinValue is the value InitObject assigns
        ''' when no follow-up is set, so that value returns an empty string instead of the year-one
        ''' minimum date. Any other value is formatted with the current culture's short date
        ''' pattern.
        ''' </summary>
        Public ReadOnly Property FormattedFollowupDate() As String
            Get
                ' The test is exact equality, so only the precise minimum value is blanked;
                ' MinValue plus one second fails the test and would display as the year-one date.
                If mFollowupDate = DateTime.MinValue Then
                    Return ""
                End If
                ' ToShortDateString drops the time part and follows the current culture, so the
                ' same stored date can render differently on machines or threads with different
                ' culture settings.
                Return mFollowupDate.ToShortDateString()
            End Get
        End Property
        ''' <summary>
        ''' AppointmentID is 0 after InitObject, so 0 is the value to expect on an item whose ID was
        ''' never assigned.
        ''' </summary>
        Public Property AppointmentID() As Integer
            Get
                Return mAppointmentID
            End Get
            Set(ByVal value As Integer)
                mAppointmentID = value
            End Set
        End Property

        ''' <summary>
        ''' Type and AppointmentType are separate values; nothing here keeps them in step.
        ''' </summary>
        Public Property Type() As String
            Get
                Return mType
            End Get
            Set(ByVal value As String)
                mType = value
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

        Public Property Telephone() As String
            Get
                Return mTelephone
            End Get
            Set(ByVal value As String)
                mTelephone = value
            End Set
        End Property

        ''' <summary>
        ''' The value is stored as given, including its time part and DateTimeKind, with no
        ''' normalisation.
        ''' </summary>
        Public Property ScheduleDate() As DateTime
            Get
                Return mScheduleDate
            End Get
            Set(ByVal value As DateTime)
                mScheduleDate = value
            End Set
        End Property

        Public Property ScheduleTime() As String
            Get
                Return mScheduleTime
            End Get
            Set(ByVal value As String)
                mScheduleTime = value
            End Set
        End Property

        Public Property AppointmentType() As String
            Get
                Return mAppointmentType
            End Get
            Set(ByVal value As String)
                mAppointmentType = value
            End Set
        End Property

        Public Property ResourceName() As String
            Get
                Return mResourceName
            End Get
            Set(ByVal value As String)
                mResourceName = value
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

        Public Property GroupTopic() As String
            Get
                Return mGroupTopic
            End Get
            Set(ByVal value As String)
                mGroupTopic = value
            End Set
        End Property

        ''' <summary>
        ''' CreateDate gets no special display handling, so an unset value reads back as
        ''' DateTime.MinValue rather than blank.
        ''' </summary>
        Public Property CreateDate() As DateTime
            Get
                Return mCreateDate
            End Get
            Set(ByVal value As DateTime)
                mCreateDate = value
            End Set
        End Property

        Public Property ScheduleKept() As String
            Get
                Return mScheduleKept
            End Get
            Set(ByVal value As String)
                mScheduleKept = value
            End Set
        End Property

        ''' <summary>
        ''' FormattedFollowupDate reads this same field each time with no caching, so a new value
        ''' here shows in the formatted text at once.
        ''' </summary>
        Public Property FollowupDate() As DateTime
            Get
                Return mFollowupDate
            End Get
            Set(ByVal value As DateTime)
                mFollowupDate = value
            End Set
        End Property

        Public Property AppointmentComments() As String
            Get
                Return mAppointmentComments
            End Get
            Set(ByVal value As String)
                mAppointmentComments = value
            End Set
        End Property

        Public Property FollowupComments() As String
            Get
                Return mFollowupComments
            End Get
            Set(ByVal value As String)
                mFollowupComments = value
            End Set
        End Property

        Public Property Duration() As Integer
            Get
                Return mDuration
            End Get
            Set(ByVal value As Integer)
                mDuration = value
            End Set
        End Property
#End Region

#Region "Construction"
        ''' <summary>
        ''' The constructor body is empty; until InitObject runs, the fields keep their language
        ''' defaults, so string fields are Nothing instead of "".
        ''' </summary>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' FieldMappings has to be assigned before FieldValues.Load reads it. The follow-up date is
        ''' reset to DateTime.MinValue, which FormattedFollowupDate shows as an empty string.
        ''' AppointmentID and Duration start at 0, and the other dates start at DateTime.MinValue.
        ''' </summary>
        Protected Overrides Sub InitObject()
            FieldMappings = Mapping.ParticipantScheduleListItemMapping.GetMappings()
            ' Loading relies on the mappings assigned just above, so these two statements must
            ' stay in this order.
            FieldValues.Load(FieldMappings)
            mAppointmentID = 0
            ' Strings are reset to "" rather than Nothing so callers reading the properties after
            ' initialisation get empty text; a property returns Nothing only if its setter is
            ' later given Nothing.
            mHouseholdId = ""
            mStateWicId = ""
            mMemberName = ""
            mMailAddress = ""
            mMailCity = ""
            mMailState = ""
            mMailZip = ""
            mTelephone = ""
            mScheduleDate = DateTime.MinValue
            mScheduleTime = ""
            mAppointmentType = ""
            mResourceName = ""
            mWicStatus = ""
            mGroupTopic = ""
            mCreateDate = DateTime.MinValue
            mScheduleKept = ""
            mFollowupDate = DateTime.MinValue
            mAppointmentComments = ""
            mFollowupComments = ""
            mDuration = 0
            mType = ""
        End Sub

#End Region

#Region "Methods"

        ''' <summary>
        ''' No checks are made; any combination of values passes.
        ''' </summary>
        Public Overrides Sub Verify()

        End Sub
#End Region


    End Class

    ''' <summary>
    ''' Typed indexer. It casts each entry and throws InvalidCastException if an entry is not a
    ''' ParticipantScheduleListItem.
    ''' </summary>
    Public Class ParticipantScheduleListItems
        Inherits BusinessObjectCollection

        ''' <summary>
        ''' Overloads hides the base indexer only for the Integer signature; the index is passed
        ''' straight through, so out-of-range handling is whatever the base Item does.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As ParticipantScheduleListItem
            Get
                ' A Nothing entry passes through CType without error and comes back as Nothing, so
                ' callers still need a null check.
                Return CType(MyBase.Item(index), ParticipantScheduleListItem)
            End Get

        End Property

    End Class


End Namespace
