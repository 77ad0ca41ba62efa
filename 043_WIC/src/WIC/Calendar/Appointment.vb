' Holds one APPOINTMENT row as plain fields behind properties and works out clock times from two
' of those fields. InitObject hands AppointmentMapping's mappings to the base, loads FieldValues
' from them, then resets every field to an empty string, 0, False or Date.MinValue. StartTime
' turns the AppointmentTime text into an HHmm integer, and EndTime is built from StartTime and
' Duration. Both therefore need AppointmentTime to hold a parsable value before they are read.
' Option Strict On is why each string-to-number step goes through an explicit CInt or
' Integer.Parse.
Option Strict On
Option Explicit On
Imports WIC.Calendar.Mapping
Imports DRALENIA.BPDS

Namespace WIC.Calendar
    ''' <summary>
    ''' One appointment of a member (row of the APPOINTMENT table): agency and clinic, date, time
    ''' and length, type and resource, and the kept, queued-notice, missed-notice, confirmation and
    ''' follow-up flags. A new appointment gets its id from GetNextAppointmentId when first saved.
    ''' </summary>
    Public Class Appointment
        Inherits BusinessObject

        ''' <summary>
        ''' Key of the row. It is 0 after InitObject.
        ''' </summary>
        Private mAppointmentId As Integer
        Private mAgencyId As String
        Private mClinicId As String
        Private mApptDate As Date
        ''' <summary>
        ''' Text in one of two shapes: a clock form ending in "M", such as "2:15 PM", or bare HHmm
        ''' digits, such as "1415". StartTime accepts only these two shapes.
        ''' </summary>
        Private mAppointmentTime As String
        Private mAppointmentTypeId As Integer
        ''' <summary>
        ''' ResourceId names the resource the appointment uses, while ResourceColumn is a separate
        ''' Integer. Both reset to 0.
        ''' </summary>
        Private mResourceId As Integer
        Private mStateWicId As String
        Private mHouseholdId As String
        ''' <summary>
        ''' Length in minutes, since EndTime adds it through AddMinutes.
        ''' </summary>
        Private mDuration As Integer
        ''' <summary>
        ''' Notice, kept and missed-notice flags. Each starts False and is only changed through its
        ''' setter.
        ''' </summary>
        Private mIsNoticeQueued As Boolean
        Private mWasApptKept As Boolean
        Private mWasMissedNoticeProduced As Boolean
        Private mResourceColumn As Integer
        ''' <summary>
        ''' The confirmation flag and its date and comment are independent fields, so setting
        ''' IsConfirmed does not fill ConfirmedDate.
        ''' </summary>
        Private mIsConfirmed As Boolean
        Private mConfirmedDate As Date
        Private mConfirmedComment As String
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date
        ''' <summary>
        ''' Follow-up date, completion flag and comments are likewise set separately, and nothing
        ''' here ties one to another.
        ''' </summary>
        Private mFollowUpDate As Date
        Private mIsFollowUpComplete As Boolean
        Private mFollowUpComments As String
        Private mComments As String

        Public Property AppointmentId() As Integer
            Get
                Return mAppointmentId
            End Get
            Set(ByVal Value As Integer)
                mAppointmentId = Value
            End Set
        End Property

        Public Property AgencyId() As String
            Get
                Return mAgencyId
            End Get
            Set(ByVal Value As String)
                mAgencyId = Value
            End Set
        End Property

        Public Property ClinicId() As String
            Get
                Return mClinicId
            End Get
            Set(ByVal Value As String)
                mClinicId = Value
            End Set
        End Property

        Public Property ApptDate() As Date
            Get
                Return mApptDate
            End Get
            Set(ByVal Value As Date)
                mApptDate = Value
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

        Public Property ResourceId() As Integer
            Get
                Return mResourceId
            End Get
            Set(ByVal Value As Integer)
                mResourceId = Value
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

        Public Property Duration() As Integer
            Get
                Return mDuration
            End Get
            Set(ByVal Value As Integer)
                mDuration = Value
            End Set
        End Property

        Public Property IsNoticeQueued() As Boolean
            Get
                Return mIsNoticeQueued
            End Get
            Set(ByVal Value As Boolean)
                mIsNoticeQueued = Value
            End Set
        End Property

        Public Property WasApptKept() As Boolean
            Get
                Return mWasApptKept
            End Get
            Set(ByVal Value As Boolean)
                mWasApptKept = Value
            End Set
        End Property

        Public Property WasMissedNoticeProduced() As Boolean
            Get
                Return mWasMissedNoticeProduced
            End Get
            Set(ByVal Value As Boolean)
                mWasMissedNoticeProduced = Value
            End Set
        End Property

        Public Property ResourceColumn() As Integer
            Get
                Return mResourceColumn
            End Get
            Set(ByVal Value As Integer)
                mResourceColumn = Value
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

        Public Property CreateUserId() As String
            Get
                Return mCreateUserId
            End Get
            Set(ByVal Value As String)
                mCreateUserId = Value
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

        Public Property ModifyUserId() As String
            Get
                Return mModifyUserId
            End Get
            Set(ByVal Value As String)
                mModifyUserId = Value
            End Set
        End Property

        Public Property ModifyDate() As Date
            Get
                Return mModifyDate
            End Get
            Set(ByVal Value As Date)
                mModifyDate = Value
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

        Public Property IsFollowUpComplete() As Boolean
            Get
                Return mIsFollowUpComplete
            End Get
            Set(ByVal Value As Boolean)
                mIsFollowUpComplete = Value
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

        Public Property Comments() As String
            Get
                Return mComments
            End Get
            Set(ByVal Value As String)
                mComments = Value
            End Set
        End Property

        Public Sub New()
            ' Calls the base parameterless constructor explicitly. This class adds no setup of its
            ' own here.
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Loads the mappings first, then empties the fields. Dates set to Nothing hold
        ''' Date.MinValue, which is saved as NULL.
        ''' </summary>
        Protected Overrides Sub InitObject()
            MyBase.FieldMappings = AppointmentMapping.GetMappings
            MyBase.FieldValues.Load(MyBase.FieldMappings)
            mAppointmentId = 0
            mAgencyId = ""
            mClinicId = ""
            mApptDate = Nothing
            ' An empty time makes StartTime and EndTime throw a FormatException from Integer.Parse
            ' until AppointmentTime is set.
            mAppointmentTime = ""
            mAppointmentTypeId = 0
            mResourceId = 0
            mStateWicId = ""
            mHouseholdId = ""
            ' With Duration left at 0, EndTime equals StartTime. For example, a start of 930 also
            ' ends at 930.
            mDuration = 0
            mIsNoticeQueued = False
            mWasApptKept = False
            mWasMissedNoticeProduced = False
            mResourceColumn = 0
            mIsConfirmed = False
            mConfirmedDate = Nothing
            mConfirmedComment = ""
            mCreateUserId = ""
            mCreateDate = Nothing
            mModifyUserId = ""
            mModifyDate = Nothing
            mFollowUpDate = Nothing
            mIsFollowUpComplete = False
            mFollowUpComments = ""
            mComments = ""
        End Sub

        ''' <summary>
        ''' Performs no checks, so any values are accepted.
        ''' </summary>
        Public Overrides Sub Verify()

        End Sub
        ''' <summary>The appointment's start as an HHmm number ("9:30 AM" or "0930" give 930).</summary>
        Public ReadOnly Property StartTime() As Integer
            Get
                ' The "M" test is case-sensitive. "9:30 AM" goes through CDate, formats as "0930"
                ' and CInt gives 930, and "2:15 PM" gives 1415. A lowercase "9:30 am" falls
                ' through to Integer.Parse and throws.
                If AppointmentTime.EndsWith("M") Then Return CInt(CDate(AppointmentTime).ToString("HHmm"))
                ' Digit form: "0930" parses to 930, and "1415" parses to 1415. Any text with a
                ' colon or space that does not end in "M" throws here.
                Return Integer.Parse(AppointmentTime)
            End Get
        End Property

        ''' <summary>The start plus the duration in minutes, as an HHmm number.</summary>
        Public ReadOnly Property EndTime() As Integer
            Get
                ' Built on today's date at midnight. With StartTime 930 and Duration 45, this adds
                ' 9 hours plus 30 + 45 = 75 minutes, giving 10:15, returned as 1015. A start of
                ' 2330 with Duration 60 rolls past midnight to 00:30 and returns 30, which is
                ' below the start. StartTime is read twice, so AppointmentTime is parsed twice.
                Return CInt(Date.Today.AddHours(StartTime \ 100).AddMinutes(StartTime Mod 100 + Duration).ToString("HHmm"))
            End Get
        End Property

    End Class
End Namespace
