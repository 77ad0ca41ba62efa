' Holds one scheduled item with its member, resource, clinic, confirmation and follow-up details,
' as plain fields behind get/set properties on a BusinessObject. The constructor runs InitObject,
' which loads the field mappings from ScheduleListItemMapping into FieldValues and then sets most
' fields to an empty string, zero, False or Date.MinValue. A few read-only properties derive
' values from the stored fields. StartTime and EndTime turn the Time text and Duration into HHMM
' integers, ScheduledDateTime joins Date and Time, and FollowUpDt formats the follow-up date for
' display.
Imports System
Imports DRALENIA.BPDS
Namespace WIC.Calendar
Public Class ScheduleListItem
    Inherits BusinessObject
    Public Const AgencyIdPropertyName As String = "AgencyId"
    Public Const ClinicIdPropertyName As String = "ClinicId"
    ''' <summary>
    ''' The value is "Date", which matches the bracketed Date property below rather than the word
    ''' ScheduleDate in the constant's name.
    ''' </summary>
    Public Const ScheduleDatePropertyName As String = "Date"
#Region " Attributes "

    Private mAgencyId As String

    Private mId As Integer

    ''' <summary>
    ''' ScheduledDateTime reads only the year, month and day from this field and takes the time of
    ''' day from mTime.
    ''' </summary>
    Private mDate As Date

    ''' <summary>
    ''' This is stored and returned only; StartTime, EndTime and ScheduledDateTime all read mTime
    ''' instead.
    ''' </summary>
    Private mFormattedTime As String

    ''' <summary>
    ''' Appointment time as text, read in two shapes: ending in "M" as h:mm or hh:mm followed by a
    ''' space and AM or PM, e.g. "9:30 AM", or as four 24-hour digits HHMM, e.g. "1430". It is empty
    ''' until set, and StartTime and EndTime throw on empty text.
    ''' </summary>
    Private mTime As String

    Private mTypeId As Integer

    Private mTypedescription As String

    ''' <summary>
    ''' Length in minutes, which EndTime adds to the start time, so the default of 0 makes EndTime
    ''' equal StartTime.
    ''' </summary>
    Private mDuration As Integer

    Private mAppointmentResourceId As Integer

    Private mResourcename As String

    Private mHouseholdid As String

    Private mTelephone As String

    Private mComment As String

    Private mAuthRepFirstName As String

    Private mAuthRepMiddleName As String

    Private mAuthRepLastName As String

    Private mAuthRepName As String

    Private mStateWicId As String

    Private mClinicId As String

    Private mClinicName As String

    Private mMemberName As String

    Private mFormattedMemberName As String


    Private mDateOfBirth As Date

    Private mIsHighRisk As Boolean

    Private mWicstatuscode As String

    Private mWicStatus As String

    Private mGroupTopic As String

    Private mLanguage As String

    Private mIsConfirmed As Boolean

    Private mConfirmedDate As Date

    Private mConfirmedComment As String

    Private mCreateDate As Date

    Private mPrescreeningcomments As String

    Private mIsScheduleKept As Boolean

    ''' <summary>
    ''' Date.MinValue here means no follow-up date, and FollowUpDt then shows an empty string.
    ''' </summary>
    Private mFollowupDate As Date

    Private mFollowupComments As String

    Private mAppointmentComments As String

    Private mMissedAppointmentNotice As Boolean

    Private mResourceColumn As Integer
    ''' <summary>
    ''' InitObject does not reset this field or the two name fields below, so they stay Nothing
    ''' until assigned.
    ''' </summary>
    Private mMiddleInitial As String
    Private mFirstName As String
    Private mLastName As String

    Private mLanguagePreferred As String
    Public Property LanguagePreferred() As String
        Get
            Return mLanguagePreferred
        End Get
        Set(ByVal Value As String)
            mLanguagePreferred = Value
        End Set
    End Property


#End Region
#Region " Properties "
    Public Property ResourceColumn() As Integer
        Get
            Return mResourceColumn
        End Get
        Set(ByVal Value As Integer)
            mResourceColumn = Value
        End Set
    End Property
    Public Property MissedAppointmentNotice() As Boolean
        Get
            Return mMissedAppointmentNotice
        End Get
        Set(ByVal Value As Boolean)
            mMissedAppointmentNotice = Value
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


    Public Property Id() As Integer
        Get
            Return mId
        End Get
        Set(ByVal Value As Integer)
            mId = Value
        End Set
    End Property


    ''' <summary>
    ''' The brackets are needed because Date is a Visual Basic keyword.
    ''' </summary>
    Public Property [Date]() As Date
        Get
            Return mDate
        End Get
        Set(ByVal Value As Date)
            mDate = Value
        End Set
    End Property


    Public Property [Time]() As String
        Get
            Return mTime
        End Get
        Set(ByVal Value As String)
            mTime = Value
        End Set
    End Property
    Public Property [FormattedTime]() As String
        Get
            Return mFormattedTime
        End Get
        Set(ByVal Value As String)
            mFormattedTime = Value
        End Set
    End Property

    Public Property TypeId() As Integer
        Get
            Return mTypeId
        End Get
        Set(ByVal Value As Integer)
            mTypeId = Value
        End Set
    End Property


    Public Property Typedescription() As String
        Get
            Return mTypedescription
        End Get
        Set(ByVal Value As String)
            mTypedescription = Value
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


    Public Property AppointmentResourceId() As Integer
        Get
            Return mAppointmentResourceId
        End Get
        Set(ByVal Value As Integer)
            mAppointmentResourceId = Value
        End Set
    End Property


    Public Property Resourcename() As String
        Get
            Return mResourcename
        End Get
        Set(ByVal Value As String)
            mResourcename = Value
        End Set
    End Property


    Public Property Householdid() As String
        Get
            Return mHouseholdid
        End Get
        Set(ByVal Value As String)
            mHouseholdid = Value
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


    Public Property Comment() As String
        Get
            Return mComment
        End Get
        Set(ByVal Value As String)
            mComment = Value
        End Set
    End Property


    Public Property AuthRepFirstName() As String
        Get
            Return mAuthRepFirstName
        End Get
        Set(ByVal Value As String)
            mAuthRepFirstName = Value
        End Set
    End Property


    Public Property AuthRepMiddleName() As String
        Get
            Return mAuthRepMiddleName
        End Get
        Set(ByVal Value As String)
            mAuthRepMiddleName = Value
        End Set
    End Property


    Public Property AuthRepLastName() As String
        Get
            Return mAuthRepLastName
        End Get
        Set(ByVal Value As String)
            mAuthRepLastName = Value
        End Set
    End Property


    Public Property AuthRepName() As String
        Get
            Return mAuthRepName
        End Get
        Set(ByVal Value As String)
            mAuthRepName = Value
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


    Public Property FormattedMemberName() As String
        Get
            Return mFormattedMemberName
        End Get
        Set(ByVal Value As String)
            mFormattedMemberName = Value
        End Set
    End Property


   
    Public Property DateOfBirth() As Date
        Get
            Return mDateOfBirth
        End Get
        Set(ByVal Value As Date)
            mDateOfBirth = Value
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


    Public Property Wicstatuscode() As String
        Get
            Return mWicstatuscode
        End Get
        Set(ByVal Value As String)
            mWicstatuscode = Value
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


    Public Property GroupTopic() As String
        Get
            Return mGroupTopic
        End Get
        Set(ByVal Value As String)
            mGroupTopic = Value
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


    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property


    Public Property Prescreeningcomments() As String
        Get
            Return mPrescreeningcomments
        End Get
        Set(ByVal Value As String)
            mPrescreeningcomments = Value
        End Set
    End Property


    Public Property IsScheduleKept() As Boolean
        Get
            Return mIsScheduleKept
        End Get
        Set(ByVal Value As Boolean)
            mIsScheduleKept = Value
        End Set
    End Property


    Public Property FollowupDate() As Date
        Get
            Return mFollowupDate
        End Get
        Set(ByVal Value As Date)
            mFollowupDate = Value
        End Set
    End Property


    Public Property FollowupComments() As String
        Get
            Return mFollowupComments
        End Get
        Set(ByVal Value As String)
            mFollowupComments = Value
        End Set
    End Property


    Public Property AppointmentComments() As String
        Get
            Return mAppointmentComments
        End Get
        Set(ByVal Value As String)
            mAppointmentComments = Value
        End Set
    End Property


    ''' <summary>
    ''' Comparing against Date.MinValue, the value InitObject sets, makes an unset follow-up give ""
    ''' instead of 1/1/0001; any other date is formatted with the current culture's short date
    ''' pattern.
    ''' </summary>
    Public ReadOnly Property FollowUpDt() As String
        Get
            Dim mfudate As String
            mfudate = ""
            If Date.Compare(mFollowupDate, Date.MinValue) <> 0 Then
                mfudate = mFollowupDate.ToShortDateString()
            End If
            Return mfudate

        End Get
    End Property
    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal value As String)
            mFirstName = value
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
    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get
        Set(ByVal value As String)
            mMiddleInitial = value
        End Set
    End Property
    ''' <summary>
    ''' Converts mTime to an HHMM integer on a 24-hour clock, e.g. "3:45 PM" gives 1545 and "9:30
    ''' AM" gives 930.
    ''' </summary>
    Public ReadOnly Property StartTime() As Integer
        Get
            Dim mStrTime As String
            Try
                If mTime.Substring(mTime.Length - 1, 1) = "M" Then
                    mStrTime = mTime
                    If mStrTime.IndexOf(":") = 1 Then
                        mStrTime = "0" & mStrTime
                    End If
                    ' Dropping the colon and then the last three characters (a space and AM or PM)
                    ' leaves only digits, e.g. "03:45 PM" becomes "0345".
                    mStrTime = mStrTime.Remove(mStrTime.IndexOf(":"), 1)
                    mStrTime = mStrTime.Substring(0, mStrTime.Length - 3)
                    ' Mod 1200 maps the twelve o'clock hour to zero before PM adds 1200, so "12:15
                    ' PM" gives 15 + 1200 = 1215, "12:15 AM" gives 15, and "3:45 PM" gives 345 +
                    ' 1200 = 1545.
                    Return Integer.Parse(mStrTime) Mod 1200 + CInt(IIf(mTime.EndsWith("PM"), 1200, 0))

                Else
                    ' Text not ending in M, such as "1430", is parsed unchanged.
                    Return (Integer.Parse((mTime)))
                End If
            Catch ex As Exception
                ' Any substring or parse failure, including one on empty or malformed mTime,
                ' reaches the caller.
                Throw ex
            End Try
        End Get

    End Property

    'Because the scheduling admin view uses parameters
    'that appointments are fetched according to time slots,
    'if time range is 0900 -1000 and if time slot is of 30 mins,
    'the proc looks for appointments with time 
    'between 0900-0930 and 0930-1000. Therefore to place appointments
    'at right time slot in the scheduling admin view, it is required
    'to calculate EndTime on basis of duration and assign to a different property
    'else if the EndTime is set to a Property, it will overwrite STARTTIME
    'for which the appointments are later displayed at wrong times.
    Public ReadOnly Property EndTime() As Integer
        Get
            Dim mStrTotalTime As String
            Dim mHour, mMinute As Integer
            Dim mDuration As Integer
            Dim dateVal As Date
            Dim intVal As Integer
            Try
                mStrTotalTime = ""

                ' Brings mTime to four HHMM digits the same way StartTime does, then works on
                ' hours and minutes separately so the duration can carry across an hour.
                If mTime.Substring(mTime.Length - 1, 1) = "M" Then
                    mStrTotalTime = mTime

                    ' Without the leading zero, "9:30 AM" would become "930", the two-character
                    ' hour read below would take "93", and the minute read would fail.
                    If mStrTotalTime.IndexOf(":") = 1 Then
                        mStrTotalTime = "0" & mStrTotalTime
                    End If

                    mStrTotalTime = mStrTotalTime.Remove(mStrTotalTime.IndexOf(":"), 1)

                    mStrTotalTime = mStrTotalTime.Substring(0, mStrTotalTime.Length - 3)

                Else

                    mStrTotalTime = mTime

                End If

                mHour = Integer.Parse(mStrTotalTime.Substring(0, 2))
                ' For AM/PM text the hour moves to a 24-hour clock: 12 AM becomes 0, 12 PM stays
                ' 12 and 3 PM becomes 15.
                If mTime.EndsWith("M") Then mHour = mHour Mod 12 + CInt(IIf(mTime.EndsWith("PM"), 12, 0))

                mMinute = Integer.Parse(mStrTotalTime.Substring(2, 2))

                mDuration = Integer.Parse(Me.mDuration)

                dateVal = TimeSerial(mHour, mMinute, 0)

                ' TimeSerial gives a Date holding only this time of day, so AddMinutes rolls
                ' minutes past 59 into the next hour. For example, "9:30 AM" with a Duration of 45
                ' gives 10:15. Only Hour and Minute are read afterwards, so "11:30 PM" plus 60
                ' wraps to 00:30.
                dateVal = dateVal.AddMinutes(Me.mDuration)

                ' Builds zero-padded hour and minute text and parses it back into an HHMM integer;
                ' padding the minutes keeps 10:05 as 1005 rather than 105.
                intVal = Integer.Parse(IIf(dateVal.Hour < 10, "0", "") & _
                                      dateVal.Hour.ToString & _
                                        IIf(dateVal.Minute < 10, "0", "") & _
                                        dateVal.Minute.ToString())

                Return intVal

            Catch ex As Exception
                Throw ex
            End Try

        End Get

    End Property

    ''' <summary>
    ''' Takes hour and minute from the first four characters of mTime, so it expects the four-digit
    ''' 24-hour form; for example "1430" on the item's date gives 14:30:00. It does not convert
    ''' AM/PM text as StartTime and EndTime do, and the seconds are always zero.
    ''' </summary>
    Public ReadOnly Property ScheduledDateTime() As Date
        Get
            Dim mDateTime As Date
            mDateTime = New DateTime(mDate.Year, mDate.Month, mDate.Day, _
               Convert.ToInt32(mTime.Substring(0, 2)), Convert.ToInt32(mTime.Substring(2, 2)), 0)
            Return mDateTime

        End Get

    End Property

#End Region

    ''' <summary>
    ''' After InitObject, a new item starts with empty strings, zeros, False and Date.MinValue
    ''' rather than Nothing in most fields.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' FieldMappings is assigned before FieldValues.Load because Load is given those mappings.
        FieldMappings = Mapping.ScheduleListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' Date.MinValue marks each unset date below, and FollowUpDt relies on that for
        ' mFollowupDate.
        mAgencyId = ""
        mId = 0
        mDate = Date.MinValue                                   'Date of appointment
        mTime = ""                                              'Time of appointment
        mFormattedTime = ""
        mTypeId = 0
        mTypedescription = ""
        mDuration = 0
        mAppointmentResourceId = 0
        mResourcename = ""                                      'Resource name
        mHouseholdid = ""
        mTelephone = ""
        mComment = ""
        mAuthRepFirstName = ""
        mAuthRepMiddleName = ""
        mAuthRepLastName = ""
        mAuthRepName = ""
        mStateWicId = ""
        mClinicId = ""
        mClinicName = ""                                        'Clinic names
        mMemberName = ""                                        'First name, MiddleInitials and Lastname of member
        mFormattedMemberName = ""
        mDateOfBirth = Date.MinValue                            'valid age display
        mIsHighRisk = False
        mWicstatuscode = ""
        mWicStatus = ""                                         'Whether member, prospective member or other categories
        mGroupTopic = ""
        mLanguage = ""
        mIsConfirmed = False
        mConfirmedDate = Date.MinValue                          'field added in ScreenCheckOut form
        mConfirmedComment = ""
        mCreateDate = Date.MinValue
        mPrescreeningcomments = ""
        mIsScheduleKept = False
        mFollowupDate = Date.MinValue
        mFollowupComments = ""
        mAppointmentComments = ""
        mMissedAppointmentNotice = False
        mResourceColumn = 0
        mLanguagePreferred = ""
    End Sub

    ''' <summary>
    ''' No validation rules are applied to this item.
    ''' </summary>
    Public Overrides Sub Verify()
        'Do nothing
    End Sub
End Class
End Namespace
